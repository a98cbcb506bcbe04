' Builds the trial balance for the selected company, fiscal year and month, with optional
' per-branch rows. It first refreshes the stored balances, then fills the grid. The same query
' from EstableceSql, with parameters from AgregaParametrosSql, feeds four outputs: the on-screen
' grid, a Crystal report fed from a typed DataTable, an EPPlus worksheet, and an XML file built
' through CD_Archivo13.CDx. The form-level totals and the per-row scratch balances are shared by
' these paths. Whichever path ran last decides the totals that the export and the report read. The
' XML path is only allowed after a grid refresh has found a SAT name for every account.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Environment
Imports CD_Archivo13
Imports ThoughtWorks.QRCode.Codec
Imports GuifreaksBarLoader
''' <summary>
''' Links from the grid open the balance and movement analysis forms. The totals row that
''' RellenaGrid adds at the end of the grid is excluded from those links and from the Excel body.
''' </summary>
Public Class frmBalanzaCom
    Private Cuentas(1) As BalanzaCtas
    '
    Dim sql2 As String
    Dim SqlCriterio As String
    '
    Private Id_Empresa As String
    Private Empresa As String
    Private CtaInicial As String
    Private CtaFinal As String
    Private Periodo As String
    '
    Private Boton_Cancelar As Boolean
    Private Accion As Integer
    '
    Private I As Integer
    Private Ejercicio As Integer
    Private Mes As Integer
    ''' <summary>
    ''' Running totals for the grid's last row, the Excel totals row and the report formula fields.
    ''' RellenaGrid and GeneraBalanzaComprobacion reset all six. CargarCuentasV13 resets only the
    ''' opening and net-movement totals, so after an XML run the other four keep the values from the
    ''' previous fill.
    ''' </summary>
    Private TotSaldo_Ant As Decimal
    Private TotDebe_Mes As Decimal
    Private TotHaber_Mes As Decimal
    Private TotMovto_Neto As Decimal
    Private Tot_SaldoDeudor As Decimal
    Private Tot_SaldoAcreedor As Decimal
    ''' <summary>
    ''' Per-row scratch values, overwritten on every reader row. They hold the balances after the
    ''' sign is adjusted for the account's nature, so creditor-nature amounts appear as positive
    ''' numbers in their own column.
    ''' </summary>
    Dim SaldoDeudor As Decimal
    Dim SaldoAcreedor As Decimal
    Dim Movtoneto As Decimal
    Dim SaldoAnt As Decimal
    ''' <summary>
    ''' Gate for the XML export. A Boolean field starts as False, so the XML button refuses to run
    ''' until a grid refresh has finished and found a SAT name for every row.
    ''' </summary>
    Dim GeneraBalanza As Boolean
    ''' <summary>
    ''' Typed table reused as the Crystal report data source. GeneraBalanzaComprobacion clears it
    ''' before each fill, so it only holds the latest query result.
    ''' </summary>
    Dim DtBalanzaComprobacion As New dsContabilidad.rptBalanzaComprobacionDataTable
    Dim rowTemp As System.Data.DataRow
    ''' <summary>
    ''' Modal progress indicator. Every IniciarModal call below is paired with a CancelarModal call
    ''' once the work it covers is done.
    ''' </summary>
    Dim mibackWorkIntro As New miBackWorker
    ''' <summary>
    ''' Light yellow marks the columns that identify an account, and stronger yellow marks the
    ''' amount columns and the Afectable flag. Cells styled later per row, such as the pink
    ''' negatives, override these column defaults.
    ''' </summary>
    Private Sub FormateaGrid()
        Grid.Columns("ColCodigoSAT").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColNombreSAT").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColSucursal").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColCuentaCtb").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColNombreCuentaCtb").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColAfectable").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColDebeDelMes").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColHaberDelMes").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColMovimientoNeto").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColSaldoAcreedor").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColSaldoAnterior").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColSaldoDeudor").DefaultCellStyle.BackColor = Color.Yellow

        ' The code columns are centred and the amount columns right-aligned. Amounts reach the
        ' grid as strings from FormatNumber, so alignment is the only thing that lines up their
        ' digits.
        Grid.Columns("ColCodigoSAT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColAfectable").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColDebeDelMes").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColHaberDelMes").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColMovimientoNeto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColSaldoAcreedor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColSaldoAnterior").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColSaldoDeudor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.DefaultCellStyle.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular)
    End Sub
    ''' <summary>
    ''' Returns the trial-balance SELECT. Column names are chosen by month: A is the suffix for the
    ''' selected month and C the suffix for the previous one, both from pubMesCorto. The query keeps
    ''' one consolidated row per account (Opt 1, empty branch) and, when branches are included,
    ''' per-branch rows (Opt 2). Filters read the form controls, and values are passed as parameters
    ''' by AgregaParametrosSql.
    ''' </summary>
    Private Function EstableceSql() As String
        Dim H, C, A As String
        Dim mesbase, Mesant As Integer
        '
        mesbase = CboMesConsulta.Text
        ' The month text is converted to a number by implicit conversion, so a non-numeric month
        ' text fails here. For January, Mesant is 0, and the opening balance comes from the
        ' Saldo_ant column instead of a month column.
        Mesant = mesbase - 1
        '
        A = LCase(pubMesCorto(mesbase))
        If Mesant = 0 Then
            C = "ant"
        Else
            C = LCase(pubMesCorto(Mesant))
        End If
        '
        H = ""
        '
        H = H & " select id_Cuentactb,CodigoSAT, id_mayor,id_sucursal,      "
        H = H & " nombre,  naturaleza, Afectable, saldo_ant1, debe_mes,     "
        H = H & " haber_mes, movto_neto, saldo_act              "
        H = H & " From ("
        ' Consolidated part of the query. It sums every branch row of CtbSaldos for each account
        ' and fills id_sucursal with an empty string. Readers rely on that empty string to tell
        ' these rows apart from per-branch rows.
        H = H & " Select 1 as Opt, C.id_Cuentactb, C.CodigoSAT, "
        H = H & " C.id_mayor, '' as id_sucursal   ,   C.nombre, "
        H = H & " C.naturaleza,      C.Afectable,               "

        ' The opening balance is the previous month's closing column. For example, if mesbase is
        ' 5, saldo_ant1 is Saldo_ plus the short name of month 4.
        H = H & " Sum(Saldo_" & C & ")  As saldo_ant1,    "
        ' For month 12 with closing entries selected, the Cie columns are folded into the month.
        ' For example, with Debe 100, Haber 40, Debe_Cie 10 and Haber_Cie 30, the results are
        ' debe_mes 110, haber_mes 70, Movto_Neto 40, and saldo_act equal to the month balance
        ' minus 20.
        If chkPolizaCierre.Checked And mesbase = 12 Then
            H = H & " Sum(Debe_" & A & ") + SUM(Debe_Cie)   As debe_mes,      "
            H = H & " Sum(Haber_" & A & ") + SUM(Haber_Cie)  As haber_mes,     "
            H = H & " (Sum(Debe_" & A & ")+ SUM(Debe_Cie))  - (Sum(Haber_" & A & ") + SUM(Haber_Cie)) As Movto_Neto,"
            H = H & " Sum(Saldo_" & A & ") +(SUM(Debe_Cie) - SUM(Haber_Cie))  As saldo_act   "
        Else
            H = H & " Sum(Debe_" & A & ")   As debe_mes,      "
            H = H & " Sum(Haber_" & A & ")  As haber_mes,     "
            H = H & " Sum(Debe_" & A & ") - Sum(Haber_" & A & ") As Movto_Neto,"
            H = H & " Sum(Saldo_" & A & ")  As saldo_act      "
        End If

        H = H & " From CuentasCtb C, CtbSaldos S        "
        H = H & " Where S.id_cuentactb = C.id_cuentactb "
        H = H & " And S.id_empresa = C.id_Empresa       "
        H = H & " And S.id_empresa = @Empresa  "
        H = H & " And C.id_empresa = @Empresa  "
        H = H & " And S.ejercicio  = @Ejercicio      "
        H = H & " And C.Nivel <= @Nivel          "
        If Trim(CboSucursal.Text) <> "" And Trim(CboSucursal.Text) <> "TODAS" And Trim(CboSucursal.Text) <> "TODOS" Then
            H = H & " And S.Id_Sucursal = @Sucursal "
        End If
        '
        If Chk_SaldoCero.Checked = False Then
            H = H & " And (saldo_" & A & " <> 0 "
            H = H & " Or haber_" & A & " <> 0 "
            H = H & " Or debe_" & A & " <> 0 "
            H = H & " or saldo_ant <>0) "
        End If
        '
        If Len(Trim(TxtCuentaInicial.Text)) > 0 Then
            ' A "%" in the account field switches from a range bound to a LIKE pattern, so "11%"
            ' matches every account that starts with 11.
            If InStr(TxtCuentaInicial.Text, "%") > 0 Then
                H = H & " And S.id_cuentactb Like  @CuentaInicial    "
            Else
                H = H & " And S.id_cuentactb >= @CuentaInicial       "
            End If
        End If
        '
        If Len(Trim(TxtCuentaFinal.Text)) > 0 Then
            If InStr(TxtCuentaFinal.Text, "%") > 0 Then
                H = H & " And S.id_cuentactb Like (@CuentaFinal)   "
            Else
                ' The upper bound is compared as a string against a value padded with nines by
                ' AgregaParametrosSql. The padding keeps the subaccounts under the typed prefix
                ' inside the range.
                H = H & " And S.id_cuentactb <= @CuentaFinal       "
            End If
        End If
        H = H & " And C.Nivel <= @Nivel          "
        H = H & " Group By          "
        H = H & " C.id_Cuentactb,   "
        H = H & " C.CodigoSAT,      "
        H = H & " C.Id_mayor,       "
        H = H & " C.Nombre,         "
        H = H & " C.Naturaleza,     "
        H = H & " C.Afectable,      "
        H = H & " C.Nivel           "
        '
        If ChkIncluirSucursal.Checked Then
            H = H & " Union all "
            H = H & " Select 2 as Opt, C.id_Cuentactb,C.CodigoSAT,  "
            H = H & " C.id_mayor, s.id_sucursal, C.nombre,          "
            H = H & " C.naturaleza,      C.Afectable,               "

            H = H & " Sum(Saldo_" & C & ") AS saldo_ant1,     "
            If chkPolizaCierre.Checked And mesbase = 12 Then
                H = H & " Sum(Debe_" & A & ") + SUM(Debe_Cie)   As debe_mes,      "
                H = H & " Sum(Haber_" & A & ") + SUM(Haber_Cie)  As haber_mes,     "
                H = H & " (Sum(Debe_" & A & ")+ SUM(Debe_Cie))  - (Sum(Haber_" & A & ") + SUM(Haber_Cie)) As Movto_Neto,"
                H = H & " Sum(Saldo_" & A & ") +(SUM(Debe_Cie) - SUM(Haber_Cie))  As saldo_act   "
            Else
                H = H & " Sum(Debe_" & A & " ) AS debe_mes,       "
                H = H & " Sum(Haber_" & A & ") AS haber_mes,      "
                H = H & " Sum(Debe_" & A & " ) - Sum(Haber_" & A & ") As movto_neto,    "
                H = H & " Sum(Saldo_" & A & ") AS saldo_act       "
            End If

            H = H & " From CuentasCtb C  inner join CtbSaldos S "
            H = H & " on S.id_cuentactb = C.id_cuentactb  And S.id_empresa = C.id_Empresa"
            H = H & " Where S.id_empresa = @Empresa "
            If Trim(CboSucursal.Text) <> "" And Trim(CboSucursal.Text) <> "TODAS" And Trim(CboSucursal.Text) <> "TODOS" Then
                H = H & " And S.Id_Sucursal = @Sucursal "
            End If
            H = H & " And   S.ejercicio  = @Ejercicio    "
            If Chk_SaldoCero.Checked = False Then
                H = H & " And (saldo_" & A & " <> 0 "
                H = H & " Or haber_" & A & " <> 0 "
                H = H & " Or debe_" & A & " <> 0  "
                H = H & " or saldo_ant <>0) "
            End If
            '
            If Len(Trim(TxtCuentaInicial.Text)) > 0 Then
                If InStr(TxtCuentaInicial.Text, "%") > 0 Then
                    H = H & " And S.id_cuentactb Like  @CuentaInicial    "
                Else
                    H = H & " And S.id_cuentactb >= @CuentaInicial       "
                End If
            End If
            '
            If Len(Trim(TxtCuentaFinal.Text)) > 0 Then
                If InStr(TxtCuentaFinal.Text, "%") > 0 Then
                    H = H & " And S.id_cuentactb Like (@CuentaFinal)   "
                Else
                    H = H & " And S.id_cuentactb <= @CuentaFinal       "
                End If
            End If
            H = H & " And C.Nivel <= @Nivel          "

            H = H & " Group By C.id_Cuentactb,  "
            H = H & " C.CodigoSAT,      "
            H = H & " C.Id_mayor,       "
            H = H & " S.id_sucursal,    "
            H = H & " C.Nombre,         "
            H = H & " C.Naturaleza,     "
            H = H & " C.Afectable,      "
            H = H & " C.Nivel           "

        End If
        ' Ordering by account and then Opt puts each consolidated row directly above its branch
        ' rows. RellenaGrid uses this order to shade the repeated account rows.
        H = H & " ) X "
        H = H & " Order By x.id_cuentactb, X.Opt "
        EstableceSql = H
    End Function
    Private Sub AgregaParametrosSql(ByVal Comando As SqlCommand)
        Dim CtaFin As String
        '
        CtaFin = Trim(TxtCuentaFinal.Text)
        ' Without a wildcard, the final account is padded to 20 characters with nines. For
        ' example, "1105" becomes "11059999999999999999", so "110501" still compares as less than
        ' or equal to it.
        If InStr(CtaFin, "%") = 0 Then CtaFin = Mid(CtaFin & "99999999999999999999", 1, 20)
        '
        Comando.Parameters.AddWithValue("@Empresa", Trim(MdiPrincipal.CboEmpresas.Text))
        Comando.Parameters.AddWithValue("@Ejercicio", Trim(CboEjercicioConsulta.Text))
        Comando.Parameters.AddWithValue("@Nivel", Trim(CboNivelConsulta.Text))
        Comando.Parameters.AddWithValue("@Sucursal", Trim(CboSucursal.Text))
        Comando.Parameters.AddWithValue("@CuentaInicial", Trim(TxtCuentaInicial.Text))
        Comando.Parameters.AddWithValue("@CuentaFinal", Trim(CtaFin))
    End Sub
    ''' <summary>
    ''' Refreshes the grid. It reprocesses the year's balances, runs EstableceSql, converts each row
    ''' by account nature, marks rows that need attention, adds a totals row, and sets GeneraBalanza
    ''' for the XML export.
    ''' </summary>
    Private Sub RellenaGrid()
        '-------------------------------------------------------------------------------------------------------------
        Dim SqlCl As SqlCommand
        Dim SqlDr As SqlDataReader
        '--------------------------------------------------------------------------------------------------
        Dim L, Col1, Col5, Col7, Cuentapadre As String
        Dim Res As Integer = 0
        '--------------------------------------------------------------------------------------------------
        Glb_cnnServer.Dispose()
        MsgBox("Se comenzara reproceso de saldos para mostrar la informacion actualizada ", MsgBoxStyle.Information, "Atencion")
        mibackWorkIntro.IniciarModal(2)
        ' Balances for months 1 through 12 of the selected year are regenerated before reading, so
        ' the grid reflects the latest postings. A False result is only reported to the user; the
        ' query still runs afterwards.
        If SP_Reproceso_ra_SALDOSCTB(Glb_Id_Empresa, CboEjercicioConsulta.Text, 1, 12) = True Then
            Res = 1
        End If
        mibackWorkIntro.CancelarModal()
        If Res = 1 Then
            MsgBox("Proceso Terminado - Correcto", vbInformation + vbOKOnly, "Regenera Saldos Contables")
        Else
            MsgBox("Proceso Terminado - No se refresco informacion", vbInformation + vbOKOnly, "Regenera Saldos Contables")
        End If
        Glb_cnnServer.Dispose()
        MsgBox("Se cargara informacion a mostrar", MsgBoxStyle.Information, "Atencion")
        mibackWorkIntro.IniciarModal(2)
        L = EstableceSql()
        '
        Me.Cursor = Cursors.WaitCursor

        ' The totals are reset here, because the export and report code read them later.
        TotSaldo_Ant = 0
        TotDebe_Mes = 0
        TotHaber_Mes = 0
        TotMovto_Neto = 0
        Tot_SaldoDeudor = 0
        Tot_SaldoAcreedor = 0
        Dim I As Integer = 0
        '
        Grid.Rows.Clear()
        '
        Col1 = ""
        Col5 = ""
        '
        Cuentapadre = ""
        Col7 = ""
        ' Assumes the XML can be generated. Any row without a SAT account name sets this back to
        ' False further down.
        GeneraBalanza = True
        '
        Glb_cnnServer.Dispose()
        SqlCl = New SqlCommand(L, Glb_cnnServer)
        AgregaParametrosSql(SqlCl)
        SqlDr = SqlCl.ExecuteReader

        ' When no rows come back, only a message is shown. The totals row is still added with
        ' zeros after the loop.
        If SqlDr.HasRows Then
            While Not SqlDr.Read = False
                ' Only top-level accounts (codes of four characters) from the consolidated rows
                ' count toward the totals. This avoids adding subaccounts and branch rows twice.
                ' The opening total uses the raw signed value, so a debtor 1000 and a creditor
                ' -1000 net to 0.
                If Len(Trim(SqlDr.Item("id_cuentactb"))) = 4 And Len(Trim(SqlDr.Item("id_sucursal"))) = 0 Then
                    TotSaldo_Ant = TotSaldo_Ant + SqlDr.Item("saldo_ant1")
                    TotMovto_Neto = TotMovto_Neto + SqlDr.Item("movto_neto")
                End If

                ' A first letter of "D" marks a debit-nature account, whose values are kept as
                ' stored and whose balance goes to the debtor column. Other accounts have their
                ' signs flipped. For example, a saldo_act of -500 becomes a SaldoAcreedor of 500.
                If Mid(UCase(SqlDr.Item("naturaleza")), 1, 1) = "D" Then
                    SaldoAnt = SqlDr.Item("saldo_ant1")
                    SaldoDeudor = SqlDr.Item("saldo_act")
                    SaldoAcreedor = 0
                    Movtoneto = SqlDr.Item("movto_neto")
                Else
                    SaldoAnt = SqlDr.Item("saldo_ant1") * -1
                    SaldoDeudor = 0
                    SaldoAcreedor = SqlDr.Item("saldo_act") * -1
                    Movtoneto = SqlDr.Item("movto_neto") * -1
                End If

                ' Column 0 always shows "Sald" and opens the balance analysis. Column 1 shows
                ' "Movi" only for postable accounts with debits or credits this month, and opens
                ' the movement analysis.
                If Trim(SqlDr.Item("Afectable")) = "SI" And (SqlDr.Item("Debe_Mes") > 0 Or SqlDr.Item("Haber_Mes") > 0) Then
                    Col5 = "Sald"
                    Col1 = "Movi"
                Else
                    Col5 = "Sald"
                    Col1 = ""
                End If
                'OBTENEMOS EL NOMBRE DE LA CUENTA DEL SAT RELACIONADO AL CODIGO AGRUPADOR
                '
                Col7 = TraeNomCuentaCtbSAT(SqlDr.Item("CodigoSAT"))

                ' The amounts are stored as formatted strings. ExportarBalanzaExcel parses these
                ' strings back into numbers with the current culture.
                Grid.Rows.Add(Trim(Col5), Trim(Col1), SqlDr.Item("id_cuentactb"), Trim(SqlDr.Item("Id_Sucursal")), Trim(SqlDr.Item("Nombre")), Trim(SqlDr.Item("CodigoSAT")), Trim(Col7), FormatNumber(SaldoAnt, 2), FormatNumber(SqlDr.Item("debe_mes"), 2), FormatNumber(SqlDr.Item("haber_mes"), 2), FormatNumber(Movtoneto, 2), FormatNumber(SaldoDeudor, 2), FormatNumber(SaldoAcreedor, 2), Trim(SqlDr.Item("Afectable")))
                ' A negative debtor or creditor balance after the sign adjustment means the
                ' account holds a balance opposite to its nature, so the cell is highlighted.
                If SaldoDeudor < 0 Then Grid.Rows(Grid.Rows.Count - 1).Cells("ColSaldoDeudor").Style.BackColor = Color.LightPink

                If SaldoAcreedor < 0 Then Grid.Rows(Grid.Rows.Count - 1).Cells("ColSaldoAcreedor").Style.BackColor = Color.LightPink

                ' This marker text from TraeNomCuentaCtbSAT means the account's SAT code has no
                ' matching name. The XML export stays blocked until the next refresh finds no such
                ' rows.
                If Trim(UCase(Col7)) = "***CUENTA NO EXISTE***" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColNombreSAT").Style.BackColor = Color.LightPink
                    GeneraBalanza = False
                End If

                ' Uses the same top-level, consolidated-only rule as the opening totals above.
                ' Here the sign-adjusted debtor and creditor balances are added.
                If Len(Trim(SqlDr.Item("id_cuentactb"))) = 4 And Len(Trim(SqlDr.Item("id_sucursal"))) = 0 Then
                    TotDebe_Mes = TotDebe_Mes + SqlDr.Item("debe_mes")
                    TotHaber_Mes = TotHaber_Mes + SqlDr.Item("haber_mes")
                    Tot_SaldoDeudor = Tot_SaldoDeudor + SaldoDeudor
                    Tot_SaldoAcreedor = Tot_SaldoAcreedor + SaldoAcreedor
                End If

                ' A row with the same account code as the previous row is a branch row under its
                ' consolidated row, so it is shaded gray.
                If Cuentapadre.Trim = SqlDr.Item("Id_Cuentactb").ToString.Trim Then Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGray
                Cuentapadre = Trim(SqlDr.Item("id_cuentactb"))

                I = I + 1
            End While
        Else
            Me.Cursor = Cursors.Default
            MsgBox("No se Encontraron Registros de los Saldos Contables", vbInformation, "Búsqueda de Saldos Contables")
        End If

        Me.Cursor = Cursors.Default
        SqlDr.Close()
        SqlDr = Nothing

        ' The totals row goes last. AnalizaSaldos and AnalizaCuentas skip the last row, and the
        ' Excel export skips it because its name cell starts with "TOTAL".
        Grid.Rows.Add("", "", "", "", "TOTAL :", "", "", FormatNumber(TotSaldo_Ant, 2), FormatNumber(TotDebe_Mes, 2), FormatNumber(TotHaber_Mes, 2), FormatNumber(TotMovto_Neto, 2), FormatNumber(Tot_SaldoDeudor, 2), FormatNumber(Tot_SaldoAcreedor, 2))
        Me.Text = " Balanza de Comprobación (" & I & ")"
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightCyan
        mibackWorkIntro.CancelarModal()
    End Sub
    ''' <summary>
    ''' The RFC text is reset from the company global before the refresh.
    ''' </summary>
    Private Sub cmdRefrescar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        txtRfc.Text = Glb_Rfc_Empresa
        RellenaGrid()
    End Sub
    ''' <summary>
    ''' Fills the year list with the current year and the three before it. It defaults the year,
    ''' type, level, month, branch list, output folder and RFC.
    ''' </summary>
    Private Sub frmBalanzaCom_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim I As Integer
        VOficina.btnMostrar(cmdRefrescar)
        FormateaGrid()
        Me.TxtRutaDestino.Text = GlbRUTA_BALANZA_SAT
        CboEjercicioConsulta.Items.Clear()
        For I = 0 To 3
            Me.CboEjercicioConsulta.Items.Add(Year(Today) - I)
        Next
        Me.CboTipoBalanza.SelectedIndex = 0
        Me.CboNivelConsulta.SelectedIndex = 0
        CboEjercicioConsulta.Text = Year(Today)
        ' Month - 1 is formatted as two digits and then converted back to an integer index, so in
        ' March the index becomes 2.
        CboMesConsulta.SelectedIndex = String.Format("{0:00}", (Month(Today) - 1))
        pubRellenarCboSucursales(CboSucursal, True, Glb_TipoSucursales_Contabilidad)
        txtRfc.Text = Glb_Rfc_Empresa
    End Sub
    ''' <summary>
    ''' SSTab fills the height that FrameAcciones leaves, minus a 40-pixel margin. Any error during
    ''' the resize is ignored.
    ''' </summary>
    Private Sub frmBalanzaCom_SizeChanged(sender As Object, e As System.EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        SSTab.Height = Me.Height - FrameAcciones.Height - 40
    End Sub

    ''' <summary>
    ''' BtnCancelar is True while the pointer is over the exit button. Leaving the field to click
    ''' Exit therefore skips the account-name lookup.
    ''' </summary>
    Private Sub TxtCuentaInicial_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaInicial.LostFocus
        If BtnCancelar Then Exit Sub
        If Trim(TxtCuentaInicial.Text) = "" Then TxtNombreCuentaInicial.Text = "" : Exit Sub
        TxtNombreCuentaInicial.Text = TraeNomCuentaCtb(Trim(MdiPrincipal.CboEmpresas.Text), Trim(TxtCuentaInicial.Text))
    End Sub
    Private Sub TxtCuentaFinal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaFinal.LostFocus

        If BtnCancelar Then Exit Sub
        If Trim(TxtCuentaFinal.Text) = "" Then TxtNombreCuentaFinal.Text = "" : Exit Sub
        TxtNombreCuentaFinal.Text = TraeNomCuentaCtb(Trim(MdiPrincipal.CboEmpresas.Text), Trim(TxtCuentaFinal.Text))
    End Sub
    Private Sub BtnBuscaCuenta1_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles BtnBuscaCuenta1.Click
        ' NumCuentaContable is cleared before the selector opens. If the dialog is closed without
        ' a choice it stays empty and the fields are left unchanged.
        NumCuentaContable = ""
        On Error Resume Next
        FrmSelCuentaContable.ShowDialog()
        If Trim(NumCuentaContable) <> "" Then
            TxtCuentaInicial.Text = NumCuentaContable
            TxtNombreCuentaInicial.Text = " " & TraeNomCuentaCtb(Trim(MdiPrincipal.CboEmpresas.Text), Trim(TxtCuentaInicial.Text))
            TxtCuentaFinal.Focus()
        End If
    End Sub
    Private Sub BtnBuscaCuenta2_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles BtnBuscaCuenta2.Click
        NumCuentaContable = ""
        On Error Resume Next
        FrmSelCuentaContable.ShowDialog()
        If Trim(NumCuentaContable) <> "" Then
            TxtCuentaFinal.Text = NumCuentaContable
            TxtNombreCuentaFinal.Text = " " & TraeNomCuentaCtb(Trim(MdiPrincipal.CboEmpresas.Text), Trim(TxtCuentaFinal.Text))
            cmdRefrescar.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clears the account fields and the grid before closing, so no previous filter or result
    ''' remains on the form if it is shown again.
    ''' </summary>
    Private Sub CmdSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        TxtCuentaInicial.Text = ""
        TxtCuentaFinal.Text = ""
        TxtNombreCuentaInicial.Text = ""
        TxtNombreCuentaFinal.Text = ""
        Grid.Rows.Clear()
        Me.Close()
    End Sub

    ''' <summary>
    ''' These three handlers keep BtnCancelar in step with the pointer over CmdSalir, which the
    ''' LostFocus handlers check.
    ''' </summary>
    Private Sub CmdCancelar_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles CmdSalir.MouseEnter
        BtnCancelar = True
    End Sub
    Private Sub CmdSalir_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles CmdSalir.MouseHover
        BtnCancelar = True
    End Sub
    Private Sub CmdSalir_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles CmdSalir.MouseLeave
        BtnCancelar = False
    End Sub

    ''' <summary>
    ''' The handler dispatches on the column clicked. Column 0 holds the "Sald" link and column 1
    ''' holds the "Movi" link written by RellenaGrid.
    ''' </summary>
    Private Sub Grid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellContentClick
        If Grid.CurrentCell.ColumnIndex = 0 Then AnalizaSaldos()
        If Grid.CurrentCell.ColumnIndex = 1 Then AnalizaCuentas()
    End Sub
    ''' <summary>
    ''' Opens the movement analysis for the current row, passing the account, name, branch, year and
    ''' month. It requires a postable account.
    ''' </summary>
    Private Sub AnalizaCuentas()
        If Grid.Rows.Count <= 1 Then Exit Sub
        'VERIFICAMOS TAMBIEN QUE EL TIPO DE CUENTA SEAN AFECTABLES, ES DECIR CON MOVIMIENTOS
        If Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColAfectable").Value) <> "SI" Then
            MsgBox("La cuenta que deseas analizar en este caso debe ser Afectable para contener movimientos, verifica cuenta contable seleccionada", MsgBoxStyle.Exclamation, "Cuenta Contable NO Afectable")
            Exit Sub
        End If
        ' The last grid row is the totals row, so it opens nothing.
        If Grid.CurrentCell.RowIndex < Grid.Rows.Count - 1 Then
            FrmAnalisisAuxiliar.MdiParent = MdiPrincipal
            FrmAnalisisAuxiliar.WindowState = FormWindowState.Maximized
            FrmAnalisisAuxiliar.TxtCuentaInicial.Text = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColCuentaCtb").Value)
            FrmAnalisisAuxiliar.TxtNombreCuentaInicial.Text = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColNombreCuentaCtb").Value
            FrmAnalisisAuxiliar.CboSucursal.Text = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSucursal").Value)
            FrmAnalisisAuxiliar.CboEjercicioConsulta.Text = Trim(CboEjercicioConsulta.Text)
            FrmAnalisisAuxiliar.CboMesConsulta.Text = Trim(CboMesConsulta.Text)
            FrmAnalisisAuxiliar.Show()
        End If
    End Sub

    Private Sub CmdDetCuentas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDetCuentas.Click
        AnalizaCuentas()
    End Sub
    ''' <summary>
    ''' Opens the balance analysis for the current row with the same account, branch, year and
    ''' month. Unlike AnalizaCuentas, it does not require a postable account.
    ''' </summary>
    Private Sub AnalizaSaldos()
        If Grid.Rows.Count <= 1 Then Exit Sub
        If Grid.CurrentCell.RowIndex < Grid.Rows.Count - 1 Then
            frmAnalisisCta.MdiParent = MdiPrincipal
            frmAnalisisCta.WindowState = FormWindowState.Maximized
            frmAnalisisCta.TxtCuentaInicial.Text = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColCuentaCtb").Value)
            frmAnalisisCta.txtSucursal.Text = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSucursal").Value)
            frmAnalisisCta.CboEjercicioConsulta.Text = Trim(CboEjercicioConsulta.Text)
            frmAnalisisCta.CboMesConsulta.Text = Trim(CboMesConsulta.Text)
            frmAnalisisCta.TxtNombreCuentaInicial.Text = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColNombreCuentaCtb").Value
            frmAnalisisCta.Show()
        End If
    End Sub

    Private Sub Cmd_DetSaldos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_DetSaldos.Click
        AnalizaSaldos()
    End Sub

    Private Sub BtnExporta_a_Excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExporta_a_Excel.Click
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", vbYesNo + vbQuestion, "Exportar a Excel") = vbYes Then
            ExportarBalanzaExcel()
        End If
    End Sub

    ''' <summary>
    ''' Writes the visible grid to a styled .xlsx file. Rows 1 to 3 hold the title, company and
    ''' period, row 4 is a spacer, row 5 holds the headers, and data starts at row 6. The totals
    ''' come from the form fields rather than from the grid's totals row.
    ''' </summary>
    Private Sub ExportarBalanzaExcel()
        If Grid.Rows.Count <= 1 Then
            MsgBox("No hay datos para exportar", MsgBoxStyle.Exclamation, "Exportar Excel")
            Exit Sub
        End If

        Dim sfd As New SaveFileDialog()
        sfd.Filter = "Excel (*.xlsx)|*.xlsx"
        ' The suggested file name combines the company id, the year and the month text exactly as
        ' shown in the combos.
        sfd.FileName = "Balanza_" & Trim(Glb_Id_Empresa) & "_" & CboEjercicioConsulta.Text & "_" & CboMesConsulta.Text & ".xlsx"

        If sfd.ShowDialog() <> DialogResult.OK Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Try
            ' EPPlus requires a license context to be set before an ExcelPackage is created.
            ' OfficeOpenXml.ExcelPackage.LicenseContext = OfficeOpenXml.LicenseContext.Commercial (EPPlus 5+ only; 4.5.3.3 needs no licence declaration)

            'COLUMNAS VISIBLES
            Dim colsVisibles As New List(Of DataGridViewColumn)
            For Each col As DataGridViewColumn In Grid.Columns
                If col.Visible Then colsVisibles.Add(col)
            Next
            ' Columns are ordered by DisplayIndex, so the sheet matches the order the user sees
            ' even after columns are dragged.
            colsVisibles.Sort(Function(a, b) a.DisplayIndex.CompareTo(b.DisplayIndex))

            Dim totalCols As Integer = colsVisibles.Count
            ' Only these columns are parsed and written as numbers. Every other cell is written as
            ' text.
            Dim colsNumericas As New HashSet(Of String) From {
                "ColSaldoAnterior", "ColDebeDelMes", "ColHaberDelMes",
                "ColMovimientoNeto", "ColSaldoDeudor", "ColSaldoAcreedor"
            }

            'PALETA DE COLORES
            Dim colorPrimario As Color = Color.FromArgb(9, 132, 227)
            Dim colorHeader As Color = Color.FromArgb(9, 132, 227)
            Dim colorFilaPar As Color = Color.FromArgb(250, 251, 252)
            Dim colorFilaImpar As Color = Color.White
            Dim colorBordeFila As Color = Color.FromArgb(236, 239, 241)
            Dim colorNegativo As Color = Color.FromArgb(231, 76, 60)
            Dim colorTextoPrimario As Color = Color.FromArgb(45, 52, 54)
            Dim colorTextoSecundario As Color = Color.FromArgb(99, 110, 114)
            Dim colorTextoGris As Color = Color.FromArgb(149, 165, 166)

            ' Using disposes the package after SaveAs. If an exception occurs before SaveAs, the
            ' Catch reports it and no file is written.
            Using pck As New OfficeOpenXml.ExcelPackage()
                Dim ws As OfficeOpenXml.ExcelWorksheet = pck.Workbook.Worksheets.Add("Balanza")
                ws.View.ShowGridLines = False

                Dim colorEncabezado As Color = Color.FromArgb(214, 224, 237)
                Dim colorEncabezadoClaro As Color = Color.FromArgb(234, 239, 245)

                'FILA 1: TITULO
                ws.Row(1).Height = 42
                ' The title, company and period rows are merged across every exported column, so
                ' their width follows the number of visible columns.
                ws.Cells(1, 1, 1, totalCols).Merge = True
                ws.Cells(1, 1).Value = "BALANZA DE COMPROBACIÓN"
                ws.Cells(1, 1).Style.Font.Bold = False
                ws.Cells(1, 1).Style.Font.Size = 18
                ws.Cells(1, 1).Style.Font.Name = "Calibri Light"
                ws.Cells(1, 1).Style.Font.Color.SetColor(colorTextoPrimario)
                ws.Cells(1, 1).Style.Fill.PatternType = OfficeOpenXml.Style.ExcelFillStyle.Solid
                ws.Cells(1, 1).Style.Fill.BackgroundColor.SetColor(colorEncabezado)
                ws.Cells(1, 1).Style.HorizontalAlignment = OfficeOpenXml.Style.ExcelHorizontalAlignment.Center
                ws.Cells(1, 1).Style.VerticalAlignment = OfficeOpenXml.Style.ExcelVerticalAlignment.Center
                ws.Cells(1, 1, 1, totalCols).Style.Border.Bottom.Style = OfficeOpenXml.Style.ExcelBorderStyle.Medium
                ws.Cells(1, 1, 1, totalCols).Style.Border.Bottom.Color.SetColor(colorPrimario)

                'FILA 2: EMPRESA
                ws.Row(2).Height = 24
                ws.Cells(2, 1, 2, totalCols).Merge = True
                ws.Cells(2, 1).Value = Trim(Glb_Id_Empresa)
                ws.Cells(2, 1).Style.Font.Bold = True
                ws.Cells(2, 1).Style.Font.Size = 12
                ws.Cells(2, 1).Style.Font.Name = "Calibri"
                ws.Cells(2, 1).Style.Font.Color.SetColor(colorTextoSecundario)
                ws.Cells(2, 1).Style.Fill.PatternType = OfficeOpenXml.Style.ExcelFillStyle.Solid
                ws.Cells(2, 1).Style.Fill.BackgroundColor.SetColor(colorEncabezadoClaro)
                ws.Cells(2, 1).Style.HorizontalAlignment = OfficeOpenXml.Style.ExcelHorizontalAlignment.Center
                ws.Cells(2, 1).Style.VerticalAlignment = OfficeOpenXml.Style.ExcelVerticalAlignment.Center

                'FILA 3: PERIODO
                ws.Row(3).Height = 20
                ws.Cells(3, 1, 3, totalCols).Merge = True
                ws.Cells(3, 1).Value = NombreMes(CboMesConsulta.Text) & " " & CboEjercicioConsulta.Text
                ws.Cells(3, 1).Style.Font.Size = 10
                ws.Cells(3, 1).Style.Font.Italic = True
                ws.Cells(3, 1).Style.Font.Name = "Calibri"
                ws.Cells(3, 1).Style.Font.Color.SetColor(colorTextoGris)
                ws.Cells(3, 1).Style.Fill.PatternType = OfficeOpenXml.Style.ExcelFillStyle.Solid
                ws.Cells(3, 1).Style.Fill.BackgroundColor.SetColor(colorEncabezadoClaro)
                ws.Cells(3, 1).Style.HorizontalAlignment = OfficeOpenXml.Style.ExcelHorizontalAlignment.Center
                ws.Cells(3, 1).Style.VerticalAlignment = OfficeOpenXml.Style.ExcelVerticalAlignment.Center

                'FILA 4: ESPACIADOR
                Dim filaEncabezadosTabla As Integer = 5
                ws.Row(4).Height = 8
                ws.Cells(4, 1, 4, totalCols).Style.Fill.PatternType = OfficeOpenXml.Style.ExcelFillStyle.Solid
                ws.Cells(4, 1, 4, totalCols).Style.Fill.BackgroundColor.SetColor(colorEncabezadoClaro)
                ws.Cells(4, 1, 4, totalCols).Style.Border.Bottom.Style = OfficeOpenXml.Style.ExcelBorderStyle.Thin
                ws.Cells(4, 1, 4, totalCols).Style.Border.Bottom.Color.SetColor(colorPrimario)

                'FILA 5: ENCABEZADOS DE TABLA
                ws.Row(filaEncabezadosTabla).Height = 30
                ' Header cells copy the grid's HeaderText for each visible column, in display
                ' order.
                For c As Integer = 0 To totalCols - 1
                    Dim cell As OfficeOpenXml.ExcelRange = ws.Cells(filaEncabezadosTabla, c + 1)
                    cell.Value = colsVisibles(c).HeaderText
                    cell.Style.Font.Bold = True
                    cell.Style.Font.Size = 9.5
                    cell.Style.Font.Name = "Calibri"
                    cell.Style.Font.Color.SetColor(Color.White)
                    cell.Style.Fill.PatternType = OfficeOpenXml.Style.ExcelFillStyle.Solid
                    cell.Style.Fill.BackgroundColor.SetColor(colorHeader)
                    cell.Style.HorizontalAlignment = OfficeOpenXml.Style.ExcelHorizontalAlignment.Center
                    cell.Style.VerticalAlignment = OfficeOpenXml.Style.ExcelVerticalAlignment.Center
                Next

                'FILA 6 en adelante
                Dim filaExcel As Integer = filaEncabezadosTabla + 1
                Dim contadorFilasDatos As Integer = 0

                For Each fila As DataGridViewRow In Grid.Rows
                    If fila.IsNewRow Then Continue For

                    'Omitir fila de totales del Grid
                    Dim celdaNombre As Object = fila.Cells("ColNombreCuentaCtb").Value
                    ' The grid's own totals row is skipped here, because a formatted totals row is
                    ' written after the loop.
                    If celdaNombre IsNot Nothing AndAlso celdaNombre.ToString().TrimStart().StartsWith("TOTAL") Then Continue For

                    ' The stripe colour alternates on the count of data rows written, so skipped
                    ' rows do not break the pattern.
                    Dim colorFondoFila As Color = If(contadorFilasDatos Mod 2 = 0, colorFilaPar, colorFilaImpar)

                    For c As Integer = 0 To totalCols - 1
                        Dim valor As Object = fila.Cells(colsVisibles(c).Name).Value
                        If valor Is Nothing Then valor = ""

                        Dim cell As OfficeOpenXml.ExcelRange = ws.Cells(filaExcel, c + 1)
                        cell.Style.Font.Size = 9
                        cell.Style.Font.Name = "Calibri"
                        cell.Style.Font.Color.SetColor(colorTextoPrimario)
                        cell.Style.Fill.PatternType = OfficeOpenXml.Style.ExcelFillStyle.Solid
                        cell.Style.Fill.BackgroundColor.SetColor(colorFondoFila)
                        cell.Style.Border.Bottom.Style = OfficeOpenXml.Style.ExcelBorderStyle.Hair
                        cell.Style.Border.Bottom.Color.SetColor(colorBordeFila)

                        If colsNumericas.Contains(colsVisibles(c).Name) Then
                            Dim numVal As Decimal = 0
                            ' The grid holds formatted strings such as "1,234.50", which are
                            ' parsed with the current culture. Text that cannot be parsed becomes
                            ' 0. Negative results are shown in bold red.
                            Decimal.TryParse(valor.ToString(), Globalization.NumberStyles.Any,
                                              Globalization.CultureInfo.CurrentCulture, numVal)
                            cell.Value = numVal
                            cell.Style.Numberformat.Format = "#,##0.00"
                            cell.Style.HorizontalAlignment = OfficeOpenXml.Style.ExcelHorizontalAlignment.Right
                            If numVal < 0 Then
                                cell.Style.Font.Color.SetColor(colorNegativo)
                                cell.Style.Font.Bold = True
                            End If
                        Else
                            cell.Value = valor.ToString()
                        End If
                    Next

                    filaExcel += 1
                    contadorFilasDatos += 1
                Next

                'FILA TOTALES: valores calculados en RellenaGrid
                Dim filaTotales As Integer = filaExcel
                ws.Row(filaTotales).Height = 26

                For c As Integer = 0 To totalCols - 1
                    Dim cellTotal As OfficeOpenXml.ExcelRange = ws.Cells(filaTotales, c + 1)
                    cellTotal.Style.Font.Size = 9
                    cellTotal.Style.Font.Name = "Calibri"
                    cellTotal.Style.Font.Bold = True
                    cellTotal.Style.Font.Color.SetColor(colorTextoPrimario)
                    cellTotal.Style.Fill.PatternType = OfficeOpenXml.Style.ExcelFillStyle.Solid
                    cellTotal.Style.Fill.BackgroundColor.SetColor(Color.FromArgb(232, 244, 253))
                    cellTotal.Style.Border.Top.Style = OfficeOpenXml.Style.ExcelBorderStyle.Double
                    cellTotal.Style.Border.Top.Color.SetColor(colorPrimario)
                    cellTotal.Style.Border.Bottom.Style = OfficeOpenXml.Style.ExcelBorderStyle.Medium
                    cellTotal.Style.Border.Bottom.Color.SetColor(colorPrimario)

                    If colsNumericas.Contains(colsVisibles(c).Name) Then
                        Dim totVal As Decimal = 0
                        ' Each numeric column is matched by name to its total field. A numeric
                        ' column with no case would keep 0.
                        Select Case colsVisibles(c).Name
                            Case "ColSaldoAnterior" : totVal = TotSaldo_Ant
                            Case "ColDebeDelMes" : totVal = TotDebe_Mes
                            Case "ColHaberDelMes" : totVal = TotHaber_Mes
                            Case "ColMovimientoNeto" : totVal = TotMovto_Neto
                            Case "ColSaldoDeudor" : totVal = Tot_SaldoDeudor
                            Case "ColSaldoAcreedor" : totVal = Tot_SaldoAcreedor
                        End Select
                        cellTotal.Value = totVal
                        cellTotal.Style.Numberformat.Format = "#,##0.00"
                        cellTotal.Style.HorizontalAlignment = OfficeOpenXml.Style.ExcelHorizontalAlignment.Right
                    End If
                Next
                ws.Cells(filaTotales, 1).Value = "TOTALES"
                ws.Cells(filaTotales, 1).Style.HorizontalAlignment = OfficeOpenXml.Style.ExcelHorizontalAlignment.Center

                'AJUSTAR ANCHO
                ws.Cells(filaEncabezadosTabla, 1, filaTotales, totalCols).AutoFitColumns(8, 45)

                'CONFIGURACION DE IMPRESION
                ws.PrinterSettings.Orientation = OfficeOpenXml.eOrientation.Landscape
                ' FitToWidth 1 with FitToHeight 0 scales the sheet to one page wide and lets it
                ' run to as many pages tall as needed.
                ws.PrinterSettings.FitToPage = True
                ws.PrinterSettings.FitToWidth = 1
                ws.PrinterSettings.FitToHeight = 0
                ' The address "$5:$5" repeats the header row at the top of every printed page.
                ws.PrinterSettings.RepeatRows = New OfficeOpenXml.ExcelAddress("$" & filaEncabezadosTabla & ":$" & filaEncabezadosTabla)

                Dim archivo As New FileInfo(sfd.FileName)
                pck.SaveAs(archivo)
            End Using

            Me.Cursor = Cursors.Default
            MsgBox("Archivo exportado correctamente:" & vbCrLf & sfd.FileName,
                   MsgBoxStyle.Information, "Exportar Excel")

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("Error al exportar: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a simpler per-row query with no branch split, no closing entries and no GROUP BY. Its
    ''' month-column suffixes and the account-range and zero-balance filters follow the same rules
    ''' as EstableceSql.
    ''' </summary>
    Private Function EstableceSqlBalanza() As String
        Dim H, C, A As String
        Dim mesbase, Mesant As Integer
        '
        H = ""
        H = H & " Select "
        H = H & " C.id_Cuentactb,   "
        H = H & " C.id_mayor,       "
        H = H & " C.nombre,         "
        H = H & " C.naturaleza,     "
        H = H & " C.Afectable,      "
        '
        mesbase = CboMesConsulta.Text
        Mesant = mesbase - 1
        '
        A = LCase(pubMesCorto(mesbase))
        If Mesant = 0 Then
            C = "ant"
        Else
            C = LCase(pubMesCorto(Mesant))
        End If
        '
        H = H & " Saldo_" & C & " AS saldo_ant1,      "
        H = H & " Debe_" & A & " AS debe_mes,         "
        H = H & " Haber_" & A & " AS haber_mes,       "
        H = H & " Debe_" & A & " - haber_" & A & " AS movto_neto,       "
        H = H & " Saldo_" & A & " AS saldo_act        "
        H = H & " From CuentasCtb C, CtbSaldos S            "
        H = H & " Where S.id_cuentactb = C.id_cuentactb     "
        H = H & " And   S.id_empresa = @Empresa"
        H = H & " And   C.id_empresa = @Empresa"
        H = H & " And   S.ejercicio  = @Ejercicio    "
        H = H & " And C.Nivel <= @Nivel          "
        '
        If Chk_SaldoCero.Checked = False Then
            ' This zero-balance filter checks only the selected month's balance and movements.
            ' Unlike EstableceSql, it does not check the opening column.
            H = H & " And (saldo_" & A & " <> 0 "
            H = H & " Or haber_" & A & " <> 0 "
            H = H & " Or debe_" & A & " <> 0) "
        End If
        '
        If Len(Trim(TxtCuentaInicial.Text)) > 0 Then
            If InStr(TxtCuentaInicial.Text, "%") > 0 Then
                H = H & " And S.id_cuentactb Like  @CuentaInicial    "
            Else
                H = H & " And S.id_cuentactb >= @CuentaInicial       "
            End If
        End If
        '
        If Len(Trim(TxtCuentaFinal.Text)) > 0 Then
            If InStr(TxtCuentaFinal.Text, "%") > 0 Then
                H = H & " And S.id_cuentactb Like (@CuentaFinal)               "
            Else
                H = H & " And S.id_cuentactb <= @CuentaFinal                   "
            End If
        End If
        '
        H = H & " Order By C.id_cuentactb                                                   "
        EstableceSqlBalanza = H
    End Function
    ''' <summary>
    ''' Before the XML is built, checks that level 2 is selected, that the last refresh found SAT
    ''' names for all accounts, that the RFC matches the pattern and that the folder exists. Each
    ''' failed check stops with a message.
    ''' </summary>
    Private Sub BtnCatalogoAlSat_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnBalanzaAlSat.Click
        txtRfc.Text = Glb_Rfc_Empresa
        ' When the level is wrong, it is switched to 2 and the routine stops. The user must then
        ' refresh and press the button again, because GeneraBalanza reflects the previous refresh.
        If Trim(CboNivelConsulta.Text) <> "2" Then
            MsgBox("La balanza de comprobacion debe ser generada en el nivel 2", vbCritical + vbOKOnly, "Error al generar el Xml de la balanza de comprobacion")
            CboNivelConsulta.Text = "2"
            Exit Sub
        End If
        If GeneraBalanza = False Then
            MsgBox("La balanza de comprobacion para enviar al sat no pudo ser" & vbCr & _
                   "generada, Revisa que todas las cuentas tengan asignado el" & vbCr & _
                   "numero de codigo agrupador relacionado al catalogo de" & vbCr & _
                   "cuentas y codigos contables proporcionado por el SAT.", _
                   MsgBoxStyle.Exclamation, "Imposible generar XML de balanza sin los codigos agrupadores")
            Exit Sub
        End If
        ' The pattern requires 3 or 4 letters (A-Z, Ñ or &), then six digits shaped as year, month
        ' and day, then up to three letters or digits. For example, "ABC990131AB1" passes.
        If Regex.IsMatch(Trim(txtRfc.Text), "^[A-ZÑ&]{3,4}[0-9]{2}[0-1][0-9][0-3][0-9][A-Z0-9]?[A-Z0-9]?[0-9A-Z]?$") = False Then
            MessageBox.Show("El Rfc ingresado para la empresa :   no es Valido" & vbCr & "Verifica que la empresa tenga bien asignado el Rfc y sea correcto", "Error al validar RFC de la empresa", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If Directory.Exists(Trim(TxtRutaDestino.Text)) = False Then
            MsgBox("El directorio especificado no existe, elige un destino valido", vbExclamation + vbOKOnly, "El directorio especificado no fue encontrado")
            Exit Sub
        End If

        ' GenerarXmlBalanzaV13 reports its own errors. Err.Description is shown only when a VB
        ' error number is still set.
        If GenerarXmlBalanzaV13() = True Then
            MsgBox("La balanza de comprobacion de la empresa : " & Trim(Glb_Id_Empresa) &
                   vbCr & "de tipo :    " & Trim(CboTipoBalanza.Text) &
                   vbCr & "correspondiente al mes de : " & Trim(CboMesConsulta.Text) & " del " & Trim(CboEjercicioConsulta.Text) &
                   vbCr & "fue generada y guardada correctamente en la ruta especificada",
                   vbInformation + vbOKOnly, "La balanza de comprobacion fue creada correctamente")
        ElseIf Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Information, "Error al generar la balanza de comprobacion")
        End If
    End Sub
    ''' <summary>
    ''' Maps the month to a CatalogoMes value and builds the output path. It loads the accounts into
    ''' a CDx, sets the header, and writes the XML file. It returns False when loading or writing
    ''' fails.
    ''' </summary>
    Private Function GenerarXmlBalanzaV13() As Boolean
        GenerarXmlBalanzaV13 = False
        'AQUI EMPIEZA EL PROCESO DE GENERAR LA BALANZA DE COMPROBACION
        Dim varNombreArchivo As String = ""
        Dim varMensajeError As String = ""
        Dim varCadenaMes As CD_Archivo13.CatalogoMes
        '
        Select Case Trim(CboMesConsulta.Text)
            ' Both the numeric text and the Spanish month name are accepted. Any other text leaves
            ' varCadenaMes at its default value.
            Case "01", "ENERO"
                varCadenaMes = CD_Archivo13.CatalogoMes.E1
            Case "02", "FEBRERO"
                varCadenaMes = CD_Archivo13.CatalogoMes.E2
            Case "03", "MARZO"
                varCadenaMes = CD_Archivo13.CatalogoMes.E3
            Case "04", "ABRIL"
                varCadenaMes = CD_Archivo13.CatalogoMes.E4
            Case "05", "MAYO"
                varCadenaMes = CD_Archivo13.CatalogoMes.E5
            Case "06", "JUNIO"
                varCadenaMes = CD_Archivo13.CatalogoMes.E6
            Case "07", "JULIO"
                varCadenaMes = CD_Archivo13.CatalogoMes.E7
            Case "08", "AGOSTO"
                varCadenaMes = CD_Archivo13.CatalogoMes.E8
            Case "09", "SEPTIEMBRE"
                varCadenaMes = CD_Archivo13.CatalogoMes.E9
            Case "10", "OCTUBRE"
                varCadenaMes = CD_Archivo13.CatalogoMes.E10
            Case "11", "NOVIEMBRE"
                varCadenaMes = CD_Archivo13.CatalogoMes.E11
            Case "12", "DICIEMBRE"
                varCadenaMes = CD_Archivo13.CatalogoMes.E12
        End Select
        varNombreArchivo = ""
        varMensajeError = ""
        Dim Balanza As New CD_Archivo13.CDx
        ' The file name is the RFC, then the year and month text, then "B" and the first letter of
        ' the balance type text. For example, a type starting with "C" gives "BC".
        Dim NombreArchivo As String = Glb_Rfc_Empresa &
                                        Trim(CboEjercicioConsulta.Text) & Trim(CboMesConsulta.Text) &
                                        "B" & Mid(Trim(CboTipoBalanza.Text), 1, 1)
        varNombreArchivo = System.IO.Path.Combine(Me.TxtRutaDestino.Text, NombreArchivo & ".xml")
        ' The accounts are added before the header call and before the file is written. When
        ' loading fails, the function returns False; CargarCuentasV13 has already shown the error.
        If CargarCuentasV13(Balanza) = True Then
            Call Balanza.Balanza("1.3",
                                                            Trim(txtRfc.Text),
                                                            CStr(varCadenaMes),
                                                            CInt(Trim(CboEjercicioConsulta.Text)),
                                                            "B" & Mid(Trim(CboTipoBalanza.Text), 1, 1), "", "", "", "")
        Else
            Exit Function
        End If
        ' CreaArchivoXMLBalanza fills varMensajeError through its argument, and that message is
        ' shown on failure.
        GenerarXmlBalanzaV13 = Balanza.CreaArchivoXMLBalanza(varNombreArchivo, varMensajeError, "", "", "")
        If GenerarXmlBalanzaV13 = False Then
            MsgBox(varMensajeError, vbCritical + vbOKOnly, "Ocurrieron errores al momento de generar la balanza de comprobacion 1.3")
            Exit Function
        End If
    End Function
    ''' <summary>
    ''' Reads the same query as the grid and sends one entry per consolidated account to the CDx.
    ''' Each entry holds the code and the rounded opening, debit, credit and closing amounts. It
    ''' returns False, after closing the reader and showing the error, on any exception.
    ''' </summary>
    Private Function CargarCuentasV13(ByRef Balanza As CDx) As Boolean
        Dim Sql As String = ""
        Dim Cont As Integer = 0
        ' Uses the same filters as the screen, so the XML holds the accounts the grid showed,
        ' minus the branch rows. The balances are not reprocessed here, unlike in RellenaGrid.
        Sql = EstableceSql()
        Dim Comando As New SqlCommand
        Dim SqlDtr As SqlClient.SqlDataReader = Nothing
        TotSaldo_Ant = 0
        TotMovto_Neto = 0
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim SqlCmd As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
            AgregaParametrosSql(SqlCmd)
            SqlDtr = SqlCmd.ExecuteReader

            If SqlDtr.HasRows Then
                While SqlDtr.Read
                    ' Per-branch rows repeat accounts already sent in their consolidated row.
                    If Len(Trim(SqlDtr.Item("id_sucursal"))) > 0 Then Continue While

                    ' These lines add to the opening and net movement totals, reset above.
                    If Len(Trim(SqlDtr.Item("id_cuentactb"))) = 4 Then
                        TotSaldo_Ant = TotSaldo_Ant + SqlDtr.Item("saldo_ant1")
                        TotMovto_Neto = TotMovto_Neto + SqlDtr.Item("movto_neto")
                    End If

                    If Mid(UCase(SqlDtr.Item("naturaleza")), 1, 1) = "D" Then
                        SaldoAnt = SqlDtr.Item("saldo_ant1")
                        SaldoDeudor = SqlDtr.Item("saldo_act")
                        SaldoAcreedor = 0
                        Movtoneto = SqlDtr.Item("movto_neto")
                        ' For debit-nature accounts, the closing amount sent is the debtor balance
                        ' as stored.
                        Balanza.AgregaCuentasBalanza(Trim(SqlDtr.Item("id_cuentactb")), Math.Round(SaldoAnt, 2), Math.Round(SqlDtr.Item("debe_mes"), 2), Math.Round(SqlDtr.Item("haber_mes"), 2), Math.Round(SaldoDeudor, 2))
                    Else
                        SaldoAnt = SqlDtr.Item("saldo_ant1") * -1
                        SaldoDeudor = 0
                        SaldoAcreedor = SqlDtr.Item("saldo_act") * -1
                        Movtoneto = SqlDtr.Item("movto_neto") * -1
                        ' For other natures, the opening and closing amounts are sign-flipped, so
                        ' a stored closing of -500 is sent as 500. The debit and credit figures
                        ' are sent unchanged.
                        Balanza.AgregaCuentasBalanza(Trim(SqlDtr.Item("id_cuentactb")), Math.Round(SaldoAnt, 2), Math.Round(SqlDtr.Item("debe_mes"), 2), Math.Round(SqlDtr.Item("haber_mes"), 2), Math.Round(SaldoAcreedor, 2))
                    End If
                    Cont = Cont + 1
                End While
            End If
            SqlDtr.Close()
            SqlDtr = Nothing
            Me.Cursor = Cursors.Default
            CargarCuentasV13 = True
        Catch ex As Exception
            If SqlDtr IsNot Nothing AndAlso Not SqlDtr.IsClosed Then SqlDtr.Close()
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error al cargar las cuentas de la balanza")
            CargarCuentasV13 = False
        End Try
    End Function
    Private Sub BtnBuscarRutaDestino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuscarRutaDestino.Click
        ' Reset clears any previous path, so a cancelled dialog returns an empty SelectedPath and
        ' the destination field is cleared.
        BrowseFolder.Reset()  'Se reinicia el componente
        BrowseFolder.RootFolder = Environment.SpecialFolder.DesktopDirectory 'Se selecciona que directorios muestra

        BrowseFolder.ShowNewFolderButton = True 'Se le da la posibilidad de crear un nuevo folder

        BrowseFolder.Description = "Selecciona Carpeta de Destino Para Organizar de los Archivos Xml" & vbCr & "(La carpeta debe tener suficientes permisos de lectura y escritura)"

        BrowseFolder.ShowDialog()

        If BrowseFolder.SelectedPath <> "" Then Me.TxtRutaDestino.Text = Trim(BrowseFolder.SelectedPath) Else Me.TxtRutaDestino.Text = ""

    End Sub

    ''' <summary>
    ''' Any non-numeric year text is replaced with the current year, so later code that converts the
    ''' year text to a number can read it.
    ''' </summary>
    Private Sub CboEjercicioConsulta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboEjercicioConsulta.LostFocus
        If Not IsNumeric(Me.CboEjercicioConsulta.Text) Then
            Me.CboEjercicioConsulta.Text = Year(Today)
        End If
    End Sub

    ''' <summary>
    ''' Fills the report table, loads the report file from the reports folder under the application
    ''' title, and passes the totals and period as quoted string formulas.
    ''' </summary>
    Private Sub BtnReporte_Click(sender As Object, e As EventArgs) Handles BtnReporte.Click
        If GeneraBalanzaComprobacion() = True Then
            Dim frmR As New FrmReporte
            NombreReporteCrystal = "rptBalanzaComprobacion.rpt"
            Reporte.Load(GlbRutaAccesoReportes & "\" & My.Application.Info.Title & "\" & NombreReporteCrystal)
            Reporte.SetDataSource(DtBalanzaComprobacion)
            ' Crystal string formulas need quoted literals, so each total is wrapped in single
            ' quotes. For example, 1234.5 becomes '1,234.50', with separators set by the current
            ' culture.
            Reporte.DataDefinition.FormulaFields("SaldoAnterior").Text = "'" & FormatNumber(TotSaldo_Ant, 2) & "'"
            Reporte.DataDefinition.FormulaFields("DebeDelMes").Text = "'" & FormatNumber(TotDebe_Mes, 2) & "'"
            Reporte.DataDefinition.FormulaFields("HaberDelMes").Text = "'" & FormatNumber(TotHaber_Mes, 2) & "'"
            Reporte.DataDefinition.FormulaFields("MovimientoNeto").Text = "'" & FormatNumber(TotMovto_Neto, 2) & "'"
            Reporte.DataDefinition.FormulaFields("SaldoDeudor").Text = "'" & FormatNumber(Tot_SaldoDeudor, 2) & "'"
            Reporte.DataDefinition.FormulaFields("SaldoAcreedor").Text = "'" & FormatNumber(Tot_SaldoAcreedor, 2) & "'"
            ' The window title is built already wrapped in quotes, so the same text can be used as
            ' the Periodo formula literal.
            frmR.Text = "'Balanza de Comprobacion Mensual de " & NombreMes(CboMesConsulta.Text) & " del : " & Trim(CboEjercicioConsulta.Text) & "'"
            Reporte.DataDefinition.FormulaFields("Periodo").Text = frmR.Text
            frmR.Visor.ReportSource = Reporte
            frmR.WindowState = FormWindowState.Maximized
            frmR.Show()
        End If
    End Sub
    ''' <summary>
    ''' Runs the same query as the grid, without reprocessing. It stores the formatted,
    ''' sign-adjusted rows in DtBalanzaComprobacion, branch rows included, and rebuilds the six
    ''' totals by the four-character, consolidated-only rule.
    ''' </summary>
    Private Function GeneraBalanzaComprobacion() As Boolean
        Dim SqlCl As SqlCommand
        Dim SqlDr As SqlDataReader
        '--------------------------------------------------------------------------------------------------
        Dim L As String
        L = EstableceSql()
        '
        Me.Cursor = Cursors.WaitCursor

        TotSaldo_Ant = 0
        TotDebe_Mes = 0
        TotHaber_Mes = 0
        TotMovto_Neto = 0
        Tot_SaldoDeudor = 0
        Tot_SaldoAcreedor = 0
        Dim I As Integer = 0
        ' The result is set to True after the reader is consumed, including when no rows came
        ' back. In that case the report opens with an empty table after the message.
        GeneraBalanzaComprobacion = False
        SqlCl = New SqlCommand(L, Glb_cnnServer)
        AgregaParametrosSql(SqlCl)
        SqlDr = SqlCl.ExecuteReader
        ' The table is cleared so the report never mixes rows from an earlier run.
        DtBalanzaComprobacion.Rows.Clear()
        If SqlDr.HasRows Then
            While Not SqlDr.Read = False
                If Len(Trim(SqlDr.Item("id_cuentactb"))) = 4 And Len(Trim(SqlDr.Item("id_sucursal"))) = 0 Then
                    TotSaldo_Ant = TotSaldo_Ant + SqlDr.Item("saldo_ant1")
                    TotMovto_Neto = TotMovto_Neto + SqlDr.Item("movto_neto")
                End If

                If Mid(UCase(SqlDr.Item("naturaleza")), 1, 1) = "D" Then
                    SaldoAnt = SqlDr.Item("saldo_ant1")
                    SaldoDeudor = SqlDr.Item("saldo_act")
                    SaldoAcreedor = 0
                    Movtoneto = SqlDr.Item("movto_neto")
                Else
                    SaldoAnt = SqlDr.Item("saldo_ant1") * -1
                    SaldoDeudor = 0
                    SaldoAcreedor = SqlDr.Item("saldo_act") * -1
                    Movtoneto = SqlDr.Item("movto_neto") * -1
                End If

                ' Numbers are stored as FormatNumber strings, the same text the grid shows.
                rowTemp = DtBalanzaComprobacion.NewRow
                rowTemp("id_cuentaCtb") = Trim(SqlDr.Item("id_cuentaCtb"))
                rowTemp("Nombre") = Trim(SqlDr.Item("Nombre"))
                rowTemp("SaldoAnterior") = FormatNumber(SaldoAnt, 2)
                rowTemp("DebeDelMes") = FormatNumber(SqlDr.Item("Debe_Mes"), 2)
                rowTemp("HaberDelMes") = FormatNumber(SqlDr.Item("Haber_Mes"), 2)
                rowTemp("MovimientoNeto") = FormatNumber(Movtoneto, 2)
                rowTemp("SaldoDeudor") = FormatNumber(SaldoDeudor, 2)
                rowTemp("SaldoAcreedor") = FormatNumber(SaldoAcreedor, 2)
                '
                DtBalanzaComprobacion.Rows.Add(rowTemp)

                ' Here the total requires a 4-character code and an empty branch.
                If Len(Trim(SqlDr.Item("id_cuentactb"))) = 4 And Len(Trim(SqlDr.Item("id_sucursal"))) = 0 Then
                    TotDebe_Mes = TotDebe_Mes + SqlDr.Item("debe_mes")
                    TotHaber_Mes = TotHaber_Mes + SqlDr.Item("haber_mes")
                    Tot_SaldoDeudor = Tot_SaldoDeudor + SaldoDeudor
                    Tot_SaldoAcreedor = Tot_SaldoAcreedor + SaldoAcreedor
                End If

                I = I + 1
            End While
        Else
            Me.Cursor = Cursors.Default
            MsgBox("No se Encontraron Registros de los Saldos Contables", vbInformation, "Búsqueda de Saldos Contables")
        End If

        Me.Cursor = Cursors.Default
        SqlDr.Close()
        SqlDr = Nothing

        GeneraBalanzaComprobacion = True
        '
    End Function

    ''' <summary>
    ''' Checking the box shows the SAT code and name columns, and unchecking it hides them.
    ''' </summary>
    Private Sub ChkOcultarCodigoSAT_CheckedChanged(sender As Object, e As EventArgs) Handles ChkOcultarCodigoSAT.CheckedChanged
        If ChkOcultarCodigoSAT.Checked Then
            ColCodigoSAT.Visible = True : ColNombreSAT.Visible = True
        Else
            ColCodigoSAT.Visible = False : ColNombreSAT.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The branch list is refilled every time the combo gains focus, so branch changes made
    ''' elsewhere appear without reopening the form.
    ''' </summary>
    Private Sub CboSucursal_GotFocus(sender As Object, e As EventArgs) Handles CboSucursal.GotFocus
        pubRellenarCboSucursales(CboSucursal, True, Glb_TipoSucursales_Contabilidad)
    End Sub

    ''' <summary>
    ''' Focusing the RFC box resets it from the company global, so hand edits do not survive until
    ''' the XML validation.
    ''' </summary>
    Private Sub txtRfc_GotFocus(sender As Object, e As EventArgs) Handles txtRfc.GotFocus
        txtRfc.Text = Glb_Rfc_Empresa
    End Sub

    ''' <summary>
    ''' The month text is compared numerically. The closing-entries option is only enabled for month
    ''' 12, and EstableceSql also checks for month 12, so a box left checked has no effect in other
    ''' months.
    ''' </summary>
    Private Sub CboMesConsulta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboMesConsulta.SelectedIndexChanged
        If CboMesConsulta.Text = 12 Then
            chkPolizaCierre.Enabled = True
        Else
            chkPolizaCierre.Enabled = False
        End If
    End Sub

End Class
