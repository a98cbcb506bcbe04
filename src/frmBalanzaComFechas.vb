' Shows a trial balance (balanza de comprobación) for a date range. RellenaGrid first reprocesses
' the stored account balances for every year between the two dates, then runs the SQL built by
' EstableceSql and turns each returned row into an opening balance, debits, credits, a net
' movement and a debit or credit closing balance according to the account's nature.
' GeneraBalanzaComprobacion repeats the same row logic into a typed DataTable, which
' BtnReporte_Click hands to a Crystal Reports document; ExportarBalanzaExcel writes the visible
' grid to an .xlsx sheet through EPPlus. These paths share form fields: the running totals, the
' per-row balance fields, and CtaFinalF, which EstableceSql sets and the reading loops then pass
' on, so EstableceSql must run before each loop. The Excel total row and the report formula fields
' read whatever totals the most recent fill left behind.
Imports System.Data.SqlClient
Imports System
Imports System.IO
Imports System.Drawing
Imports Microsoft.VisualBasic
Imports OfficeOpenXml
Imports OfficeOpenXml.Style
''' <summary>
''' Form state is kept in fields rather than locals, so values computed by one method (totals,
''' CtaFinalF, the per-row balances) stay visible to the methods that run after it.
''' </summary>
Public Class frmBalanzaComFechas
    ''' <summary>
    ''' Declared with upper bound 1. CargarCuentas writes new BalanzaCtas entries into it by its
    ''' running row counter.
    ''' </summary>
    Dim Cuentas(1) As BalanzaCtas
    Dim sql2 As String
    Dim SqlCriterio As String
    Dim Id_Empresa As String
    Dim Empresa As String
    Dim CtaInicial As String
    Dim CtaFinal As String
    Dim Periodo As String
    Dim Boton_Cancelar As Boolean
    Dim Accion As Integer
    Dim I As Integer
    Dim Ejercicio As Integer
    Dim Mes As Integer
    ''' <summary>
    ''' Report totals. RellenaGrid and GeneraBalanzaComprobacion reset them to zero and accumulate
    ''' them only from four-character accounts on consolidated rows. The Excel total row and the
    ''' report formula fields read them back afterwards. CargarCuentas adds to two of them without
    ''' resetting.
    ''' </summary>
    Dim TotSaldo_Ant As Decimal
    Dim TotDebe_Mes As Decimal
    Dim TotHaber_Mes As Decimal
    Dim TotMovto_Neto As Decimal
    Dim Tot_SaldoDeudor As Decimal
    Dim Tot_SaldoAcreedor As Decimal
    ''' <summary>
    ''' Per-row working values, overwritten for every reader row. They hold the sign-adjusted
    ''' figures that go into the grid or the report table.
    ''' </summary>
    Dim SaldoDeudor As Decimal
    Dim SaldoAcreedor As Decimal
    Dim Movtoneto As Decimal
    Dim SaldoAnt As Decimal
    ''' <summary>
    ''' Filled only by GeneraBalanzaComprobacion and used as the report's data source. It is cleared
    ''' at the start of each fill, so repeated reports do not pile up rows.
    ''' </summary>
    Dim DtBalanzaComprobacion As New dsContabilidad.rptBalanzaComprobacionDataTable
    Dim rowTemp As DataRow
    ''' <summary>
    ''' Set by EstableceSql on every call from the start date picker.
    ''' </summary>
    Dim FechaAuxIni As String
    Dim FechaAuxFin As String
    Dim DiaAux As String
    Dim MesAux As String
    Dim AñoAux As String
    ''' <summary>
    ''' Padded upper account bound set by EstableceSql. It is empty when the typed final account
    ''' holds a "%" pattern. Both reading loops pass it to DebeOHaberAcumulado for non-afectable
    ''' accounts, so it must be refreshed by EstableceSql before those loops run.
    ''' </summary>
    Dim CtaFinalF As String
    ''' <summary>
    ''' Start delegate for the loading box. Each run builds a fresh Thread from it, because a .NET
    ''' thread that has already been started cannot be started again.
    ''' </summary>
    Private procesoLoading As New Threading.ThreadStart(AddressOf Conexiones.MostrarBoxLoading)
    Private hiloLoading As Threading.Thread

    ''' <summary>
    ''' Colours and aligns the grid by column name. These names must match the designer's column
    ''' names, and AnalizaCuentas and the Excel export look up the same names.
    ''' </summary>
    Private Sub FormateaGrid()

        ' Account code and name get a pale fill. The afectable flag and the six amount columns get
        ' yellow.
        Grid.Columns("ColCuentaCtb").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColNombreCuentaCtb").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColAfectable").DefaultCellStyle.BackColor = Color.Yellow

        Grid.Columns("ColDebeDelMes").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColHaberDelMes").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColMovimientoNeto").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColSaldoAcreedor").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColSaldoAnterior").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColSaldoDeudor").DefaultCellStyle.BackColor = Color.Yellow

        ' The SI/NO afectable flag is centred. The amounts are right-aligned so decimal points
        ' line up.
        Grid.Columns("ColAfectable").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid.Columns("ColDebeDelMes").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColHaberDelMes").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColMovimientoNeto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColSaldoAcreedor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColSaldoAnterior").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColSaldoDeudor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Set on the grid's default style, so it applies to every cell not given its own font.
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)

    End Sub

    ''' <summary>
    ''' Builds the full SQL text for the date-range balance and returns it. As side effects it sets
    ''' AñoAux, CtaFinalF, FechaAuxIni and FechaAuxFin. The result is an outer select over
    ''' CuentasCtb T joined to a derived table X. X holds one consolidated row per account (Opt 1),
    ''' plus one row per account and branch (Opt 2) when ChkIncluirSucursal is checked.
    ''' </summary>
    Private Function EstableceSql() As String
        Dim mes_val As Integer = 0
        Dim MesAntN As String = ""
        Dim Sql As String = " "
        Dim MesN As String
        Dim MesAntxn As Integer

        'OBTENEMOS EL MES DE LA FECHA INICIAL A CONSULTAR 
        mes_val = Month(dpFechaIni.Value)

        'OBTENEMOS EL MES ANTERIOR PARA PODER CONSULTAR SALDO ANTERIOR
        MesAntxn = mes_val - 1
        MesN = LCase(Conexiones.pubMesCorto(mes_val))

        'SI EL MES ES 1 ES ENERO Y LO CONSULTAMOS COMO ANT, YA QUE NO PERTENECE AL EJERCICIO
        If MesAntxn = 0 Then
            ' "ant" selects the Saldo_ant column of CtbSaldos, the balance carried in before the
            ' first month.
            MesAntN = "ant"
        Else
            ' The lowercased short month name becomes a column suffix. For a start in March,
            ' MesAntxn is 2 and the query reads Saldo_ followed by the short name that pubMesCorto
            ' returns for 2.
            MesAntN = LCase(Conexiones.pubMesCorto(MesAntxn))
        End If

        ' AñoAux steps back one year only for a January start. The ejercicio filter below still
        ' uses the start date's year, so AñoAux affects only FechaAuxIni.
        If UCase(Trim(MesAntN)) = "ANT" Then
            AñoAux = Year(dpFechaIni.Value) - 1
        Else
            AñoAux = Year(dpFechaIni.Value)
        End If


        ' Pads the typed upper account with nines and cuts it to 20 characters, so every
        ' subaccount under that prefix stays inside the range. For example, "1105" becomes
        ' "11059999999999999999" (4 characters plus 16 nines), and "110501" still sorts below it.
        ' A pattern (with "%") gives no bound: the query matches it as typed.
        CtaFinalF = Trim(TxtCuentaFinal.Text)
        If InStr(CtaFinalF, "%") = 0 Then CtaFinalF = Mid(CtaFinalF & "99999999999999999999", 1, 20) Else CtaFinalF = ""

        ' The month is not zero-padded. A March start in year Y gives "Y/3/01"; a January start
        ' gives "(Y-1)/1/01", because AñoAux has already been stepped back.
        FechaAuxIni = AñoAux & "/" & Month(dpFechaIni.Value) & "/" & "01"
        ' The day before the start date, formatted with mode 2 of Pub_FechayHora_Str, the same
        ' mode the queries use for the end bound.
        FechaAuxFin = Conexiones.Pub_FechayHora_Str(DateAdd(DateInterval.Day, -1, dpFechaIni.Value), 2)


        'PARA PODER OBTENER MOVIMIENTOS DE MES, SALDO INICIAL Y FINAL, INICIAL Y FECHAS TIENE QUE LA BALANZA 

        Sql += " Select T.id_Empresa, x.id_Sucursal,T.id_Cuentactb,            "
        Sql += " T.id_mayor, T.Nombre, T.Nivel, T.naturaleza, T.Afectable,     "
        Sql += " X.* From (    "
        ' Opt 1 rows carry an empty branch. The reading loops use that empty branch to decide
        ' which rows count toward the totals. Grouping by account below sums Debe, Haber and
        ' Saldo_Ant1 over every CtbSaldos branch row that passes the filters.
        Sql += " Select 1 as Opt,'' as Id_Sucursal,x.id_cuentactb, "
        Sql += " Sum(x.debe) As Debe,Sum(x.haber) As Haber,        "
        Sql += " Sum(x.Saldo_Ant1) As Saldo_Ant1                   "
        Sql += " From (Select C.id_cuentactb ,                     "
        ' Only afectable accounts get their debe from PolizasDet here: entries from the start date
        ' (mode 1) to the end date (mode 2), for the same branch, account and company. Other
        ' accounts get '0', and the reader fills them in with DebeOHaberAcumulado.
        Sql += " CASE  WHEN C.Afectable = 'SI' THEN                "
        Sql += " (Select CoalEsce(Sum(Pdd.Debe),0) From PolizasDet Pdd  "
        Sql += " Where Pdd.Fecha >= '" + Conexiones.Pub_FechayHora_Str(dpFechaIni.Value, 1) + "' And   "
        Sql += " pdd.Fecha <= '" + Conexiones.Pub_FechayHora_Str(dpFechaFin.Value, 2) + "'             "
        Sql += " And pdd.id_sucursal=S.id_sucursal And pdd.id_CuentaCtb = C.id_cuentactb   "
        Sql += " And C.id_empresa = pdd.id_empresa)  ELSE '0'End As Debe,  "
        ' Same window and matching rules as Debe, summing Haber instead.
        Sql += " CASE  WHEN C.Afectable = 'SI' THEN  "
        Sql += " (Select CoalEsce(Sum(Pdd.Haber),0) From PolizasDet pdd  "
        Sql += " Where pdd.Fecha >= '" + Conexiones.Pub_FechayHora_Str(dpFechaIni.Value, 1) + "' And   "
        Sql += " pdd.Fecha <= '" + Conexiones.Pub_FechayHora_Str(dpFechaFin.Value, 2) + "'             "
        Sql += " And pdd.id_sucursal=S.id_sucursal And pdd.id_CuentaCtb = C.id_cuentactb   "
        Sql += " And C.id_empresa = pdd.id_empresa)  ELSE '0'End As Haber,  "
        Sql += " CASE  WHEN C.Afectable = 'SI' And SubString(C.Naturaleza,1,1) = 'D' THEN  "
        ' The opening balance is the stored balance of the previous month plus the movements of
        ' the start month that fall before the start date. For example, with a start on the 10th,
        ' entries dated the 1st to the 9th are added. Debit-natured afectable accounts add debe
        ' minus haber; the Else branch adds the same, over the account and the accounts under it.
        Sql += " Saldo_" & MesAntN & " +  (Select CoalEsce(Sum(Pdd.Debe),0) - CoalEsce(Sum(Pdd.Haber),0) "
        Sql += " From PolizasDet pdd "
        Sql += " Where pdd.Fecha < '" + Conexiones.Pub_FechayHora_Str(dpFechaIni.Value, 1) + "' "
        Sql += " And month(pdd.Fecha) = " + Format(dpFechaIni.Value, "MM") + " "
        Sql += " And year(pdd.Fecha) = " + Format(dpFechaIni.Value, "yyyy") + " And pdd.id_sucursal=S.id_sucursal "
        Sql += " And pdd.id_CuentaCtb = C.id_cuentactb And C.id_empresa = pdd.id_empresa)  "
        Sql += " Else  Saldo_" & MesAntN & " +  (Select CoalEsce(Sum(Pdd.Debe),0) - CoalEsce(Sum(Pdd.Haber),0) "
        Sql += " From PolizasDet pdd"
        Sql += " Where pdd.Fecha < '" + Conexiones.Pub_FechayHora_Str(dpFechaIni.Value, 1) + "' "
        Sql += " And month(pdd.Fecha) = " + Format(dpFechaIni.Value, "MM") + ""
        Sql += "  And year(pdd.Fecha) = " + Format(dpFechaIni.Value, "yyyy") + " And pdd.id_sucursal = S.id_sucursal "
        Sql += " And pdd.id_CuentaCtb Like C.id_cuentactb + '%' And C.id_empresa = pdd.id_empresa)  End As Saldo_Ant1  "
        ' Old-style comma join. Each CtbSaldos row pairs with its account in CuentasCtb through
        ' the account and company conditions that follow.
        Sql += " From CuentasCtb C, CtbSaldos S "
        Sql += " Where S.id_cuentactb = C.id_cuentactb And S.id_empresa = '" & Trim(NetVariables.Glb_Id_Empresa) & "' "
        Sql += " And C.id_empresa = '" & Trim(NetVariables.Glb_Id_Empresa) & "'"
        ' Only the saldo row of the start date's year is read. The Saldo_ column chosen above
        ' therefore comes from that year, even when the range ends in a later year.
        Sql += " And S.ejercicio  = '" & Year(dpFechaIni.Value) & "'   "
        ' Limits the depth of the chart of accounts to the level picked in CboNivelConsulta.
        Sql += " And C.Nivel <= '" & Trim(CboNivelConsulta.Text) & "'  "

        If OptSumarizada.Checked Then
            ' Summarized mode keeps only accounts that are their own mayor, that is, where
            ' id_cuentactb equals id_mayor.
            Sql += " And  C.id_cuentactb = C.id_mayor      "
        End If

        'SI EL CRITERIO DE CONSULTA ES POR UNA O TODAS LAS SUCURSALES
        If Trim(CboSucursal.Text) <> "" And
        Trim(CboSucursal.Text) <> "TODAS" And
        Trim(CboSucursal.Text) <> "TODOS" Then
            Sql += " And S.Id_Sucursal = '" & Replace(Trim(CboSucursal.Text), "'", "''") & "' "
        End If

        ' A "%" in the initial account turns it into a LIKE pattern. Otherwise it is an inclusive
        ' lower bound. If both boxes hold patterns, both LIKE conditions must match.
        If Len(Trim(TxtCuentaInicial.Text)) > 0 Then
            If InStr(TxtCuentaInicial.Text, "%") > 0 Then
                Sql += " And S.id_cuentactb Like  '" & Replace(Trim(TxtCuentaInicial.Text), "'", "''") & "'    "
            Else
                Sql += " And S.id_cuentactb >= '" & Replace(Trim(TxtCuentaInicial.Text), "'", "''") & "'       "
            End If
        End If

        ' A pattern in the final account is matched as typed. Otherwise the padded CtaFinalF is
        ' the inclusive upper bound.
        If Len(Trim(TxtCuentaFinal.Text)) > 0 Then
            If InStr(TxtCuentaFinal.Text, "%") > 0 Then
                Sql += " And S.id_cuentactb Like ('" & Replace(Trim(TxtCuentaFinal.Text), "'", "''") & "')   "
            Else
                Sql += " And S.id_cuentactb <= '" & Replace(Trim(CtaFinalF), "'", "''") & "'       "
            End If
        End If
        ' Opt and Id_Sucursal are constants in this part, so grouping by account alone yields
        ' exactly one consolidated row per account.
        Sql += " ) X Group by x.id_cuentactb    "

        ' Branch rows are added without grouping, so each matching CtbSaldos row gives its own Opt
        ' 2 row.
        If ChkIncluirSucursal.Checked = True Then

            Sql += " Union All "
            ' UNION ALL pairs columns by position, so this select must keep the order Opt, branch,
            ' account, Debe, Haber, Saldo_Ant1 used in the first part.
            Sql += " Select 2 as Opt,S.id_sucursal,S.id_Cuentactb,"
            Sql += " CASE  WHEN C.Afectable = 'SI' THEN  "
            Sql += " (Select CoalEsce(Sum(Pdd.Debe),0) From PolizasDet pdd  "
            Sql += " Where pdd.Fecha >= '" + Conexiones.Pub_FechayHora_Str(dpFechaIni.Value, 1) + "' And "
            Sql += " pdd.Fecha <= '" + Conexiones.Pub_FechayHora_Str(dpFechaFin.Value, 2) + "' "
            Sql += " And pdd.id_sucursal=S.id_sucursal And pdd.id_CuentaCtb = C.id_cuentactb "
            Sql += " And C.id_empresa = pdd.id_empresa)  ELSE '0'End As Debe,  "
            Sql += " CASE  WHEN C.Afectable = 'SI' THEN  "
            Sql += " (Select CoalEsce(Sum(Pdd.Haber),0) From PolizasDet pdd "
            Sql += "  Where pdd.Fecha >= '" + Conexiones.Pub_FechayHora_Str(dpFechaIni.Value, 1) + "' And "
            Sql += " pdd.Fecha <= '" + Conexiones.Pub_FechayHora_Str(dpFechaFin.Value, 2) + "' "
            Sql += " And pdd.id_sucursal=S.id_sucursal And pdd.id_CuentaCtb = C.id_cuentactb "
            Sql += " And C.id_empresa = pdd.id_empresa)  ELSE '0' End As Haber,  "

            ' Opening balance per branch, built exactly as in the consolidated part: the previous
            ' month's stored saldo plus the start month's movements dated before the start.
            Sql += " CASE  WHEN C.Afectable = 'SI' And SubString(C.Naturaleza,1,1) = 'D' THEN  "
            Sql += " Saldo_" & MesAntN & " +  (Select CoalEsce(Sum(Pdd.Debe),0) - CoalEsce(Sum(Pdd.Haber),0) "
            Sql += " From PolizasDet pdd "
            Sql += " Where pdd.Fecha < '" + Conexiones.Pub_FechayHora_Str(dpFechaIni.Value, 1) + "' "
            Sql += " And month(pdd.Fecha) = " + Format(dpFechaIni.Value, "MM") + " "
            Sql += " And year(pdd.Fecha) = " + Format(dpFechaIni.Value, "yyyy") + " And pdd.id_sucursal = S.id_sucursal "
            Sql += " And pdd.id_CuentaCtb = C.id_cuentactb And C.id_empresa = pdd.id_empresa)  "
            Sql += " Else  Saldo_" & MesAntN & " +  (Select CoalEsce(Sum(Pdd.Debe),0) - CoalEsce(Sum(Pdd.Haber),0) "
            Sql += " From PolizasDet pdd"
            Sql += " Where pdd.Fecha < '" + Conexiones.Pub_FechayHora_Str(dpFechaIni.Value, 1) + "'"
            Sql += "  And month(pdd.Fecha) = " + Format(dpFechaIni.Value, "MM") + " "
            Sql += " And year(pdd.Fecha) = " + Format(dpFechaIni.Value, "yyyy") + " And pdd.id_sucursal=S.id_sucursal "
            Sql += " And Pdd.id_CuentaCtb Like C.id_cuentactb + '%' And C.id_empresa = pdd.id_empresa)  End As Saldo_Ant1  "
            ' The join, company, ejercicio and level filters repeat those of the consolidated
            ' part, so both parts cover the same accounts.
            Sql += " From CuentasCtb C, CtbSaldos S "
            Sql += " Where S.id_cuentactb = C.id_cuentactb And S.id_empresa = '" & Trim(NetVariables.Glb_Id_Empresa) & "' "
            Sql += " And C.id_empresa = '" & Trim(NetVariables.Glb_Id_Empresa) & "'"
            Sql += " And S.ejercicio  = '" & Year(dpFechaIni.Value) & "' "
            Sql += " And C.Nivel <= '" & Trim(CboNivelConsulta.Text) & "'      "

            ' In this part the mayor-only filter applies only when the view is summarized and the
            ' level text is exactly "1".
            If OptSumarizada.Checked AndAlso Trim(CboNivelConsulta.Text) = "1" Then
                Sql += " And  C.id_cuentactb = C.id_mayor      "
            End If

            'SI EL CRITERIO DE CONSULTA ES POR UNA O TODAS LAS SUCURSALES
            If Trim(UCase(CboSucursal.Text)) <> "" And
            Trim(UCase(CboSucursal.Text)) <> "TODOS" And
            Trim(UCase(CboSucursal.Text)) <> "TODAS" Then
                Sql += " And S.Id_Sucursal = '" & Replace(Trim(CboSucursal.Text), "'", "''") & "' "
            End If
            ' The account range filters repeat those of the first part, so branch rows stay within
            ' the same accounts.
            If Len(Trim(TxtCuentaInicial.Text)) > 0 Then
                If InStr(TxtCuentaInicial.Text, "%") > 0 Then
                    Sql += " And S.id_cuentactb Like  '" & Replace(Trim(TxtCuentaInicial.Text), "'", "''") & "'    "
                Else
                    Sql += " And S.id_cuentactb >= '" & Replace(Trim(TxtCuentaInicial.Text), "'", "''") & "'       "
                End If
            End If

            If Len(Trim(TxtCuentaFinal.Text)) > 0 Then
                If InStr(TxtCuentaFinal.Text, "%") > 0 Then
                    Sql += " And S.id_cuentactb Like ('" & Replace(Trim(TxtCuentaFinal.Text), "'", "''") & "')   "
                Else
                    Sql += " And S.id_cuentactb <= '" & Replace(Trim(CtaFinalF), "'", "''") & "'       "
                End If
            End If
        End If

        ' The closing parenthesis ends derived table X, whether or not the branch part was
        ' appended.
        Sql += " ) X inner join"
        Sql += " Cuentasctb T on x.id_cuentactb = T.id_cuentactb"
        ' The unqualified id_empresa resolves to T, since X has no such column. This keeps an
        ' account code that exists in several companies from joining more than once.
        Sql += " Where id_empresa = '" & NetVariables.Glb_Id_Empresa & "'"
        ' Sorting by account and then Opt puts each consolidated row directly before its branch
        ' rows. RellenaGrid relies on this order to shade repeated accounts.
        Sql += " Order by X.id_cuentactb ,Opt  "


        Return Sql
    End Function

    ''' <summary>
    ''' Refreshes the grid. It first reprocesses saldos year by year under a loading box, then reads
    ''' the EstableceSql query row by row, computes each row's figures, adds visible rows with
    ''' shading, and finishes with a total row and a caption showing the row count.
    ''' </summary>
    Private Sub RellenaGrid()
        Dim iniE = 0
        Dim diferenceBetweenYears = 0
        iniE = Year(dpFechaIni.Value)

        ' Number of extra years in the range. With a start in year Y and an end in Y+1 the
        ' difference is 1, so the loop below runs for Y and Y+1.
        diferenceBetweenYears = Year(dpFechaFin.Value) - iniE

        hiloLoading = New Threading.Thread(procesoLoading)
        Glb_cnnServer().Dispose()

        ' The modal message comes before the thread starts, so the loading box appears only after
        ' the user dismisses it.
        MsgBox("Se comenzara reproceso de saldos para mostrar la informacion actualizada ", vbInformation, "Atencion")
        hiloLoading.Start()
        For I = 0 To diferenceBetweenYears
            ' Runs once per year in the range for the current company, so the saldo columns read
            ' by the query reflect the latest entries.
            SP_Reproceso_ra_SALDOSCTB(NetVariables.Glb_Id_Empresa, iniE + I, 1, 12)
        Next
        ' The reprocessing loop blocks the UI thread. The loading box runs on its own thread and
        ' is stopped here once the loop ends.
        hiloLoading.Abort()
        MsgBox("Proceso Terminado", vbInformation, "Regenera Saldos Contables")

        Glb_cnnServer().Dispose()

        MsgBox("Se cargara informacion a mostrar", vbInformation, "Atencion")

        ' A second thread object is needed because the first one has already been started and
        ' stopped.
        hiloLoading = New Threading.Thread(procesoLoading)
        hiloLoading.Start()

        Dim Cuentas_a_Consulta As String
        ' Must run before the reading loop, because it refreshes CtaFinalF, which the
        ' DebeOHaberAcumulado calls receive.
        Cuentas_a_Consulta = EstableceSql()
        Cursor = Cursors.WaitCursor

        ' Reset before accumulating, otherwise a second refresh would add onto the previous
        ' totals.
        TotSaldo_Ant = 0
        TotDebe_Mes = 0
        TotHaber_Mes = 0
        TotMovto_Neto = 0
        Tot_SaldoDeudor = 0
        Tot_SaldoAcreedor = 0
        Dim CuentaRegistros = 0

        Dim SaldoDebe As Decimal = 0
        Dim SaldoHaber As Decimal = 0
        Movtoneto = 0
        Dim CuentaAnt As String
        Dim CuentaMovi As String
        Grid.Rows.Clear()
        Barra.Value = 0

        CuentaMovi = ""
        CuentaAnt = ""

        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(Cuentas_a_Consulta, Glb_cnnServer)
        ' The query runs before the date check below, so a reversed range still costs the query,
        ' and the reader is closed on that path.
        Dim Rs As SqlClient.SqlDataReader = cmd.ExecuteReader

        'VALIDAMOS SI EL PERIODO CONSULTADO ES CORRECTO
        If dpFechaFin.Value.Date < dpFechaIni.Value.Date Then
            MsgBox("La fecha inicial es mayor a la fecha final, verifica periodo a consultar", vbCritical, "Periodo de Consulta Incorrecto")
            Rs.Close()
            Cursor = Cursors.Default
            hiloLoading.Abort()
            Exit Sub
        End If

        If Rs.HasRows Then
            Do While Rs.Read
                SaldoDebe = 0
                SaldoHaber = 0
                Movtoneto = 0

                ' Afectable accounts use the sums the query computed. Other accounts get '0' from
                ' the query and are summed here with two extra calls per row, one for "DEBE" and
                ' one for "HABER", passing the padded upper bound and the dates as yyyy/MM/dd.
                If Trim(UCase(Rs("Afectable"))) = "SI" Then
                    SaldoDebe = Rs("Debe")
                    SaldoHaber = Rs("Haber")

                Else
                    SaldoDebe = DebeOHaberAcumulado(Rs("id_empresa"), Rs("id_sucursal"), Rs("id_CuentaCtb"), Trim(CtaFinalF), Format(dpFechaIni.Value, "yyyy/MM/dd"), Format(dpFechaFin.Value, "yyyy/MM/dd"), Rs("Nivel"), "DEBE")
                    SaldoHaber = DebeOHaberAcumulado(Rs("id_empresa"), Rs("id_sucursal"), Rs("id_CuentaCtb"), Trim(CtaFinalF), Format(dpFechaIni.Value, "yyyy/MM/dd"), Format(dpFechaFin.Value, "yyyy/MM/dd"), Rs("Nivel"), "HABER")

                End If

                ' The raw net before any sign change: debits minus credits for the range.
                Movtoneto = SaldoDebe - SaldoHaber

                ' A naturaleza starting with D keeps stored signs, and the closing balance goes to
                ' the debit column. Any other nature flips signs so credit balances read as
                ' positive. For example, saldo_ant1 -500, debe 100 and haber 300 give a net of
                ' -200, an opening of 500, a movement of 200, and a credit closing of (-500 +
                ' -200) × -1 = 700.
                If Mid(UCase(Rs("naturaleza")), 1, 1) = "D" Then
                    SaldoAnt = Rs("saldo_ant1")
                    SaldoDeudor = SaldoAnt + Movtoneto
                    SaldoAcreedor = 0
                    Movtoneto = Movtoneto
                Else
                    SaldoAnt = Rs("saldo_ant1") * -1
                    SaldoDeudor = 0
                    SaldoAcreedor = (Rs("saldo_ant1") + Movtoneto) * -1
                    Movtoneto = Movtoneto * -1
                End If

                ' Totals take only four-character account codes, and only their consolidated rows
                ' (empty branch), so branch rows never count twice. TotSaldo_Ant adds saldo_ant1
                ' before the nature sign change, so debit and credit openings offset each other.
                If Len(Trim(Rs("id_cuentactb"))) = 4 Then
                    If Rs("id_sucursal").ToString.Trim.Length <= 0 Then

                        TotSaldo_Ant += Rs("saldo_ant1")
                        TotDebe_Mes += SaldoDebe
                        TotHaber_Mes += SaldoHaber

                        Tot_SaldoDeudor += SaldoDeudor
                        Tot_SaldoAcreedor += SaldoAcreedor
                    End If

                End If

                ' "Movi" marks afectable accounts with a positive debe or haber. It fills the
                ' grid's first column, which Grid_CellContentClick watches to open the account
                ' analysis.
                If Trim(Rs("Afectable").ToString.ToUpper) = "SI" Then
                    If SaldoDebe > 0 Or SaldoHaber > 0 Then
                        CuentaMovi = "Movi"
                    Else
                        CuentaMovi = ""
                    End If
                Else
                    CuentaMovi = ""
                End If

                ' With zero balances excluded, a row is kept when it has debe, haber or an opening
                ' balance. For credit-natured accounts the opening value tested has its sign
                ' reversed.
                If Chk_SaldoCero.Checked = True Then
                    ' Values are added by position, so their order must follow the grid's column
                    ' order: marker, account, branch, name, opening, debe, haber, net, debit
                    ' closing, credit closing, afectable.
                    Grid.Rows.Add(
                        Trim(CuentaMovi),
                        Rs("id_cuentactb"),
                        Rs("id_sucursal"),
                        Trim(Rs("Nombre")),
                        FormatNumber(SaldoAnt, 2),
                        FormatNumber(SaldoDebe, 2),
                        FormatNumber(SaldoHaber, 2),
                        FormatNumber(Movtoneto, 2),
                        FormatNumber(SaldoDeudor, 2),
                        FormatNumber(SaldoAcreedor, 2),
                        Trim(Rs("Afectable")))
                Else

                    If SaldoDebe <> 0 Or SaldoHaber <> 0 Or SaldoAnt <> 0 Then
                        Grid.Rows.Add(
                            Trim(CuentaMovi),
                            Rs("id_cuentactb"),
                            Rs("id_sucursal"),
                            Trim(Rs("Nombre")),
                            FormatNumber(SaldoAnt, 2),
                            FormatNumber(SaldoDebe, 2),
                            FormatNumber(SaldoHaber, 2),
                            FormatNumber(Movtoneto, 2),
                            FormatNumber(SaldoDeudor, 2),
                            FormatNumber(SaldoAcreedor, 2),
                            Trim(Rs("Afectable")))
                    End If

                End If

                ' With the query sorted by account and then Opt, a repeat of the previous account
                ' is a branch row following its consolidated row, and it is painted grey.
                If Trim(CuentaAnt) = Rs("Id_Cuentactb").ToString.Trim Then
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGray
                End If

                ' Styling targets the last grid row. A negative closing balance in either column
                ' is highlighted pink.
                If SaldoDeudor < 0 Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColSaldoDeudor").Style.BackColor = Color.LightPink
                End If

                If SaldoAcreedor < 0 Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColSaldoAcreedor").Style.BackColor = Color.LightPink
                End If

                CuentaAnt = Trim(Rs("id_cuentactb"))
                ' The reader gives no row count in advance, so the bar's maximum grows by one with
                ' each row read and the value follows it.
                CuentaRegistros = CuentaRegistros + 1
                Barra.Maximum = CuentaRegistros
                Barra.Value = Barra.Value + 1

            Loop

        Else
            Cursor = Cursors.Default
            MsgBox("No se Encontraron Registros de los Saldos Contables", MsgBoxStyle.Information, "Búsqueda de Saldos Contables")

        End If

        ' Brings the bar to full whether or not rows were found.
        Barra.Value = Barra.Maximum
        Cursor = Cursors.Default
        Rs.Close()
        Rs = Nothing

        ' The net total here is total debits minus total credits, without the per-nature sign
        ' change that GeneraBalanzaComprobacion applies.
        TotMovto_Neto = TotDebe_Mes - TotHaber_Mes


        ' The total row leaves the marker, account and branch empty and has no afectable value.
        ' AnalizaCuentas and the Excel export both treat it as non-data.
        Grid.Rows.Add("",
                    "",
                    "",
                      "TOTAL :",
                      FormatNumber(TotSaldo_Ant, 2),
                      FormatNumber(TotDebe_Mes, 2),
                      FormatNumber(TotHaber_Mes, 2),
                      FormatNumber(TotMovto_Neto, 2),
                      FormatNumber(Tot_SaldoDeudor, 2),
                      FormatNumber(Tot_SaldoAcreedor, 2))

        If OptSumarizada.Checked Then
            ' The count in the caption is every row read, including rows hidden by the
            ' zero-balance filter.
            Text = " Balanza de Comprobación Sumarizada Por Rango de Fechas (" & CuentaRegistros & ")"
        Else
            Text = " Balanza de Comprobación Detallada Por Rango de Fechas (" & CuentaRegistros & ")"
        End If

        ' The row just added is the total row, so the last index marks it.
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightCyan
        hiloLoading.Abort()

    End Sub

    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()

    End Sub

    ''' <summary>
    ''' Prepares the form once: refresh button display, grid styles, the branch list for the
    ''' accounting branch types, and the first nesting level selected.
    ''' </summary>
    Private Sub frmBalanzaComFechas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnMostrar(cmdRefrescar)
        FormateaGrid()
        Call pubRellenarCboSucursales(CboSucursal, True, NetVariables.Glb_TipoSucursales_Contabilidad)
        CboNivelConsulta.SelectedIndex = 0
    End Sub

    Private Sub frmBalanzaComFechas_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        ' On Error Resume Next above discards any error from setting the tab height while the form
        ' is resized.
        SSTab.Height = Me.Height - FrameAcciones.Height - 40
    End Sub

    Private Sub TxtCuentaInicial_LostFocus(sender As System.Object, e As System.EventArgs) Handles TxtCuentaInicial.LostFocus
        ' BtnCancelar is true while the pointer is over the exit button. Leaving the box to click
        ' exit therefore skips the name lookup.
        If Not BtnCancelar Then
            ' An empty code clears the shown name without a lookup.
            If Trim(TxtCuentaInicial.Text) = "" Then
                TxtNombreCuentaInicial.Text = ""
                Exit Sub
            End If

            TxtNombreCuentaInicial.Text = Conexiones.TraeNomCuentaCtb(Trim(NetVariables.Glb_Id_Empresa), Trim(TxtCuentaInicial.Text))
        End If
    End Sub

    Private Sub TxtCuentaFinal_LostFocus(sender As System.Object, e As System.EventArgs) Handles TxtCuentaFinal.LostFocus
        ' Same rule as the initial account box, applied to the final account.
        If Not BtnCancelar Then
            If Trim(TxtCuentaFinal.Text) = "" Then
                TxtNombreCuentaFinal.Text = ""
                Exit Sub
            End If

            TxtNombreCuentaFinal.Text = Conexiones.TraeNomCuentaCtb(Trim(NetVariables.Glb_Id_Empresa), Trim(TxtCuentaFinal.Text))
        End If
    End Sub

    Private Sub BtnBuscaCuenta1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuscaCuenta1.Click
        ' Cleared before the picker opens. If it is still empty afterwards, no account was chosen
        ' and the boxes stay as they were.
        NumCuentaContable = ""
        ' Errors from the picker or the name lookup are ignored for the rest of this handler.
        On Error Resume Next
        FrmSelCuentaContable.ShowDialog()
        If Trim(NumCuentaContable) <> "" Then
            TxtCuentaInicial.Text = NumCuentaContable
            ' The looked-up name gets a leading space. Focus then moves on to the next field.
            TxtNombreCuentaInicial.Text = " " & Conexiones.TraeNomCuentaCtb(Trim(NetVariables.Glb_Id_Empresa), Trim(TxtCuentaInicial.Text))
            TxtCuentaFinal.Focus()
        End If

    End Sub

    Private Sub BtnBuscaCuenta2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuscaCuenta2.Click
        ' Same flow as the first picker, filling the final account and then moving focus to the
        ' refresh button.
        NumCuentaContable = ""
        On Error Resume Next
        FrmSelCuentaContable.ShowDialog()
        If Trim(NumCuentaContable) <> "" Then
            TxtCuentaFinal.Text = NumCuentaContable
            TxtNombreCuentaFinal.Text = " " & Conexiones.TraeNomCuentaCtb(Trim(NetVariables.Glb_Id_Empresa), Trim(TxtCuentaFinal.Text))
            cmdRefrescar.Focus()
        End If
    End Sub

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        ' Clears the inputs and the grid before closing, so a reused form instance opens empty.
        TxtCuentaInicial.Text = ""
        TxtCuentaFinal.Text = ""
        TxtNombreCuentaInicial.Text = ""
        TxtNombreCuentaFinal.Text = ""
        Grid.Rows.Clear()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Raising the flag on enter and hover, and lowering it on leave, keeps it true only while the
    ''' pointer is over the exit button.
    ''' </summary>
    Private Sub CmdCancelar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseEnter
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseLeave
        BtnCancelar = False
    End Sub

    Private Sub Grid_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellContentClick
        ' Only clicks in the first column, the one that shows "Movi", open the analysis.
        If Grid.CurrentCell.ColumnIndex = 0 Then
            AnalizaCuentas()
        End If
    End Sub

    ''' <summary>
    ''' Opens frmAnalisisAuxiliarFechas for the grid's current row. It needs at least one row
    ''' besides the total row and an afectable account. It copies the account, name, branch and both
    ''' dates into that form and shows it maximized as an MDI child.
    ''' </summary>
    Private Sub AnalizaCuentas()
        If Grid.Rows.Count > 1 Then
            ' Rows other than afectable ones, including the total row, whose afectable cell is
            ' empty, stop here with a warning.
            If Trim(Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells("ColAfectable").Value) <> "SI" Then
                MsgBox("La cuenta que deseas analizar en este caso debe ser Afectable para contener movimientos, verifica cuenta contable seleccionada", MsgBoxStyle.Exclamation, "Cuenta Contable NO Afectable")
                Exit Sub
            End If

            ' Excludes the last row, which RellenaGrid always fills with the totals.
            If Grid.CurrentCell.RowIndex < Grid.Rows.Count - 1 Then
                frmAnalisisAuxiliarFechas.WindowState = FormWindowState.Maximized
                frmAnalisisAuxiliarFechas.MdiParent = MdiPrincipal
                frmAnalisisAuxiliarFechas.TxtCuentaInicial.Text = Trim(Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells("ColCuentaCtb").Value)
                frmAnalisisAuxiliarFechas.TxtNombreCuentaInicial.Text = Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells("ColNombreCuentaCtb").Value
                ' An empty branch (a consolidated row) becomes an empty branch filter on the
                ' analysis form.
                frmAnalisisAuxiliarFechas.CboSucursal.Text = Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells("ColSucursal").Value.ToString.Trim
                frmAnalisisAuxiliarFechas.dpFechaIni.Value = dpFechaIni.Value
                frmAnalisisAuxiliarFechas.dpFechaFin.Value = dpFechaFin.Value
                frmAnalisisAuxiliarFechas.Show()
            End If
        End If
    End Sub

    Private Sub CmdDetCuentas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDetCuentas.Click
        AnalizaCuentas()
    End Sub

    Private Sub BtnExporta_a_Excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExporta_a_Excel.Click
        ' Asks for confirmation before the export starts.
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exportar a Excel") = MsgBoxResult.Yes Then

            ExportarBalanzaExcel()

        End If
    End Sub
    ''' <summary>
    ''' Writes the grid to an .xlsx file: a title block in rows 1 to 3, a spacer in row 4, headers
    ''' in row 5, data from row 6, and then a totals row built from the total fields. Any exception
    ''' is caught and reported in a message box.
    ''' </summary>
    Private Sub ExportarBalanzaExcel()

        ' One row or fewer means only the total row, or nothing at all, so there is nothing to
        ' export.
        If Grid.Rows.Count <= 1 Then
            MsgBox("No hay datos para exportar", MsgBoxStyle.Exclamation, "Exportar Excel")
            Exit Sub
        End If

        Dim dialog As New SaveFileDialog()
        dialog.Filter = "Excel (*.xlsx)|*.xlsx"
        ' The suggested name joins the company id and both dates as yyyyMMdd, for example
        ' Balanza_<company>_<start>_<end>.xlsx.
        dialog.FileName = "Balanza_" & Trim(NetVariables.Glb_Id_Empresa) & "_" & Format(dpFechaIni.Value, "yyyyMMdd") & "_" & Format(dpFechaFin.Value, "yyyyMMdd") & ".xlsx"
        If dialog.ShowDialog() <> DialogResult.OK Then Exit Sub

        Cursor = Cursors.WaitCursor

        Try

            ' EPPlus needs the license context set before the first ExcelPackage is created.
            ' ExcelPackage.LicenseContext = LicenseContext.Commercial (EPPlus 5+ only; 4.5.3.3 needs no licence declaration)

            ' Columnas visibles que sí se exportan
            Dim columnasVisibles As New List(Of DataGridViewColumn)
            ' Only visible columns are exported, sorted by DisplayIndex so the sheet follows any
            ' column order the user has set.
            For Each col As DataGridViewColumn In Grid.Columns
                If col.Visible Then columnasVisibles.Add(col)
            Next
            columnasVisibles.Sort(Function(a, b) a.DisplayIndex.CompareTo(b.DisplayIndex))

            Dim numCols As Integer = columnasVisibles.Count

            ' Columnas numéricas (para formatear con separador de miles y decimales)
            Dim colsNumericas As New HashSet(Of String) From {
            "ColSaldoAnterior", "ColDebeDelMes", "ColHaberDelMes",
            "ColMovimientoNeto", "ColSaldoDeudor", "ColSaldoAcreedor"
        }

            ' Determina si la balanza es detallada o sumarizada
            Dim titulo As String = If(OptDetallada.Checked, "DETALLADA", "SUMARIZADA")

            ' Paleta de colores profesional
            Dim colorAzul As Color = Color.FromArgb(9, 132, 227)      ' Azul acento
            ' Same value as colorAzul, so the header fill matches the accent borders.
            Dim colorAzulOscuro As Color = Color.FromArgb(9, 132, 227)    ' Azul por identidad
            Dim colorGrisFondo As Color = Color.FromArgb(250, 251, 252)  ' Gris muy claro
            Dim colorBlanco As Color = Color.White
            Dim colorGrisBorde As Color = Color.FromArgb(236, 239, 241)  ' Gris claro para líneas
            Dim colorRojoNeg As Color = Color.FromArgb(231, 76, 60)   ' Rojo negativo
            Dim colorTextoOscuro As Color = Color.FromArgb(45, 52, 54)   ' Texto oscuro
            Dim colorTextoGris As Color = Color.FromArgb(99, 110, 114)  ' Texto gris
            Dim colorTextoClaro As Color = Color.FromArgb(149, 165, 166)  ' Texto muy claro

            ' The Using block disposes the package after SaveAs, including when an exception jumps
            ' to the Catch.
            Using excel As New ExcelPackage()
                Dim ws As ExcelWorksheet = excel.Workbook.Worksheets.Add("Balanza")
                ws.View.ShowGridLines = False

                ' Paleta adicional para el titulo e info de empresa/periodo
                Dim colorTituloFondo As Color = Color.FromArgb(214, 224, 237)
                Dim colorInfoFondo As Color = Color.FromArgb(234, 239, 245)

                ' ── Sección 1: Título ──
                ws.Row(1).Height = 42
                ' Each title row merges across every exported column. Value and style are set on
                ' the top-left cell of the merge, which is the cell the sheet displays.
                ws.Cells(1, 1, 1, numCols).Merge = True
                ws.Cells(1, 1).Value = "BALANZA DE COMPROBACIÓN " & titulo
                ws.Cells(1, 1).Style.Font.Bold = False
                ws.Cells(1, 1).Style.Font.Size = 18
                ws.Cells(1, 1).Style.Font.Name = "Calibri Light"
                ws.Cells(1, 1).Style.Font.Color.SetColor(colorTextoOscuro)
                ws.Cells(1, 1).Style.Fill.PatternType = ExcelFillStyle.Solid
                ws.Cells(1, 1).Style.Fill.BackgroundColor.SetColor(colorTituloFondo)
                ws.Cells(1, 1).Style.HorizontalAlignment = ExcelHorizontalAlignment.Center
                ws.Cells(1, 1).Style.VerticalAlignment = ExcelVerticalAlignment.Center
                ws.Cells(1, 1, 1, numCols).Style.Border.Bottom.Style = ExcelBorderStyle.Medium
                ws.Cells(1, 1, 1, numCols).Style.Border.Bottom.Color.SetColor(colorAzul)

                ' ── Sección 2: Nombre de la empresa centrado ──
                ws.Row(2).Height = 24
                ws.Cells(2, 1, 2, numCols).Merge = True
                ' Row 2 shows Glb_Id_Empresa, the same company id the queries filter by.
                ws.Cells(2, 1).Value = Trim(NetVariables.Glb_Id_Empresa)
                ws.Cells(2, 1).Style.Font.Bold = True
                ws.Cells(2, 1).Style.Font.Size = 12
                ws.Cells(2, 1).Style.Font.Name = "Calibri"
                ws.Cells(2, 1).Style.Font.Color.SetColor(colorTextoGris)
                ws.Cells(2, 1).Style.Fill.PatternType = ExcelFillStyle.Solid
                ws.Cells(2, 1).Style.Fill.BackgroundColor.SetColor(colorInfoFondo)
                ws.Cells(2, 1).Style.HorizontalAlignment = ExcelHorizontalAlignment.Center
                ws.Cells(2, 1).Style.VerticalAlignment = ExcelVerticalAlignment.Center

                ' ── Sección 3: Periodo centrado ──
                ws.Row(3).Height = 20
                ws.Cells(3, 1, 3, numCols).Merge = True
                ' The "MMM" format shows the month abbreviation from the current culture.
                ws.Cells(3, 1).Value = Format(dpFechaIni.Value, "dd/MMM/yyyy") & "  al  " & Format(dpFechaFin.Value, "dd/MMM/yyyy")
                ws.Cells(3, 1).Style.Font.Size = 10
                ws.Cells(3, 1).Style.Font.Italic = True
                ws.Cells(3, 1).Style.Font.Name = "Calibri"
                ws.Cells(3, 1).Style.Font.Color.SetColor(colorTextoClaro)
                ws.Cells(3, 1).Style.Fill.PatternType = ExcelFillStyle.Solid
                ws.Cells(3, 1).Style.Fill.BackgroundColor.SetColor(colorInfoFondo)
                ws.Cells(3, 1).Style.HorizontalAlignment = ExcelHorizontalAlignment.Center
                ws.Cells(3, 1).Style.VerticalAlignment = ExcelVerticalAlignment.Center

                ' ── Fila separadora ──
                Dim filaEncabezado As Integer = 5
                ' Row 4 is an eight-point spacer with a thin accent line below it.
                ws.Row(4).Height = 8
                ws.Cells(4, 1, 4, numCols).Style.Fill.PatternType = ExcelFillStyle.Solid
                ws.Cells(4, 1, 4, numCols).Style.Fill.BackgroundColor.SetColor(colorInfoFondo)
                ws.Cells(4, 1, 4, numCols).Style.Border.Bottom.Style = ExcelBorderStyle.Thin
                ws.Cells(4, 1, 4, numCols).Style.Border.Bottom.Color.SetColor(colorAzul)

                ' ── Encabezados ──
                ws.Row(filaEncabezado).Height = 30
                ' Header text comes from each column's HeaderText, in the sorted order.
                For c As Integer = 0 To numCols - 1
                    Dim celdaEnc = ws.Cells(filaEncabezado, c + 1)
                    celdaEnc.Value = columnasVisibles(c).HeaderText
                    celdaEnc.Style.Font.Bold = True
                    celdaEnc.Style.Font.Size = 9.5
                    celdaEnc.Style.Font.Name = "Calibri"
                    celdaEnc.Style.Font.Color.SetColor(Color.White)
                    celdaEnc.Style.Fill.PatternType = ExcelFillStyle.Solid
                    celdaEnc.Style.Fill.BackgroundColor.SetColor(colorAzulOscuro)
                    celdaEnc.Style.HorizontalAlignment = ExcelHorizontalAlignment.Center
                    celdaEnc.Style.VerticalAlignment = ExcelVerticalAlignment.Center
                Next

                ' ── Datos ──
                Dim filaXLS As Integer = filaEncabezado + 1
                Dim contador As Integer = 0

                ' Skips the grid's placeholder new row, and the total row, which is recognised by
                ' a name starting with "TOTAL".
                For Each row As DataGridViewRow In Grid.Rows
                    If row.IsNewRow Then Continue For

                    Dim nombre As Object = row.Cells("ColNombreCuentaCtb").Value
                    If nombre IsNot Nothing AndAlso nombre.ToString().TrimStart.StartsWith("TOTAL") Then Continue For

                    ' Alternates the fill by data row count, so banding ignores skipped rows.
                    Dim colorFila As Color = If(contador Mod 2 = 0, colorGrisFondo, colorBlanco)

                    For c As Integer = 0 To numCols - 1
                        Dim valor = row.Cells(columnasVisibles(c).Name).Value
                        ' Empty cells become "" so ToString below cannot fail.
                        If valor Is Nothing Then valor = ""

                        Dim celda = ws.Cells(filaXLS, c + 1)
                        celda.Style.Font.Size = 9
                        celda.Style.Font.Name = "Calibri"
                        celda.Style.Font.Color.SetColor(colorTextoOscuro)
                        celda.Style.Fill.PatternType = ExcelFillStyle.Solid
                        celda.Style.Fill.BackgroundColor.SetColor(colorFila)
                        celda.Style.Border.Bottom.Style = ExcelBorderStyle.Hair
                        celda.Style.Border.Bottom.Color.SetColor(colorGrisBorde)

                        ' The grid holds FormatNumber text. TryParse with NumberStyles.Any and the
                        ' current culture turns it back into a number, so "1,234.50" becomes
                        ' 1234.50 under a culture with comma groups. Text that does not parse
                        ' leaves 0.
                        If colsNumericas.Contains(columnasVisibles(c).Name) Then
                            Dim numVal As Decimal = 0
                            Decimal.TryParse(valor.ToString(), Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, numVal)
                            celda.Value = numVal
                            celda.Style.Numberformat.Format = "#,##0.00"
                            celda.Style.HorizontalAlignment = ExcelHorizontalAlignment.Right
                            ' Negative amounts are shown in bold red.
                            If numVal < 0 Then
                                celda.Style.Font.Color.SetColor(colorRojoNeg)
                                celda.Style.Font.Bold = True
                            End If
                        Else
                            ' Non-numeric columns are written as text, so account codes keep any
                            ' leading zeros.
                            celda.Value = valor.ToString()
                        End If
                    Next

                    filaXLS += 1
                    contador += 1
                Next

                ' ── Fila TOTALES ──
                Dim filaTot As Integer = filaXLS
                ' The totals row sits just below the last data row.
                ws.Row(filaTot).Height = 26

                For c As Integer = 0 To numCols - 1
                    Dim celda = ws.Cells(filaTot, c + 1)
                    celda.Style.Font.Size = 9
                    celda.Style.Font.Name = "Calibri"
                    celda.Style.Font.Bold = True
                    celda.Style.Font.Color.SetColor(colorTextoOscuro)
                    celda.Style.Fill.PatternType = ExcelFillStyle.Solid
                    celda.Style.Fill.BackgroundColor.SetColor(Color.FromArgb(232, 244, 253))
                    celda.Style.Border.Top.Style = ExcelBorderStyle.Double
                    celda.Style.Border.Top.Color.SetColor(colorAzul)
                    celda.Style.Border.Bottom.Style = ExcelBorderStyle.Medium
                    celda.Style.Border.Bottom.Color.SetColor(colorAzul)

                    ' Totals are not summed from the sheet. They come from the form fields left by
                    ' the most recent RellenaGrid or GeneraBalanzaComprobacion run.
                    If colsNumericas.Contains(columnasVisibles(c).Name) Then
                        Dim totVal As Decimal = 0
                        Select Case columnasVisibles(c).Name
                            Case "ColSaldoAnterior" : totVal = TotSaldo_Ant
                            Case "ColDebeDelMes" : totVal = TotDebe_Mes
                            Case "ColHaberDelMes" : totVal = TotHaber_Mes
                            Case "ColMovimientoNeto" : totVal = TotMovto_Neto
                            Case "ColSaldoDeudor" : totVal = Tot_SaldoDeudor
                            Case "ColSaldoAcreedor" : totVal = Tot_SaldoAcreedor
                        End Select

                        celda.Value = totVal
                        celda.Style.Numberformat.Format = "#,##0.00"
                        celda.Style.HorizontalAlignment = ExcelHorizontalAlignment.Right
                    End If
                Next

                ' Título de fila total
                ws.Cells(filaTot, 1).Value = "TOTALES"
                ' The label is set after the loop, so it overwrites whatever the loop wrote in the
                ' first column.
                ws.Cells(filaTot, 1).Style.HorizontalAlignment = ExcelHorizontalAlignment.Center

                ' Anchos de columnas
                ws.Cells(filaEncabezado, 1, filaTot, numCols).AutoFitColumns(8, 45)

                ' Page setup para impresión profesional
                ws.PrinterSettings.Orientation = eOrientation.Landscape
                ' One page wide and as many pages tall as needed, with header row 5 repeated on
                ' every printed page.
                ws.PrinterSettings.FitToPage = True
                ws.PrinterSettings.FitToWidth = 1
                ws.PrinterSettings.FitToHeight = 0
                ws.PrinterSettings.RepeatRows = New ExcelAddress("$" & filaEncabezado & ":$" & filaEncabezado)

                ' SaveAs writes to the path chosen in the dialog.
                Dim archivo As New FileInfo(dialog.FileName)
                excel.SaveAs(archivo)
            End Using

            Cursor = Cursors.Default
            MsgBox("Archivo exportado correctamente:" & vbCrLf & dialog.FileName, MsgBoxStyle.Information, "Exportar Excel")

        Catch ex As Exception
            ' Any failure while building or saving restores the cursor and shows the exception
            ' message.
            Cursor = Cursors.Default
            MsgBox("Error al exportar: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Builds a simpler query from stored monthly columns only, for the start month alone. It
    ''' returns the previous month's saldo, that month's debe and haber, their difference, and the
    ''' month's saldo. The end date and the day of the start date play no part. It uses a local
    ''' upper bound and leaves CtaFinalF untouched.
    ''' </summary>
    Private Function EstableceSqlBalanza() As String
        Dim Sql As String = ""
        Dim MesN As String
        Dim MesAntN As String
        Dim MesAntxn As Integer
        Dim CtaFinalFBalanza As String

        Sql = Sql + " Select "
        Sql = Sql + " C.id_Cuentactb,   "
        Sql = Sql + " C.id_mayor,       "
        Sql = Sql + " C.nombre,         "
        Sql = Sql + " C.naturaleza,     "
        Sql = Sql + " C.Afectable,      "

        CtaFinalFBalanza = Trim(TxtCuentaFinal.Text)
        ' Pads the upper bound to 20 characters as EstableceSql does. A "%" pattern is kept as
        ' typed and used with LIKE below.
        If InStr(CtaFinalFBalanza, "%") = 0 Then CtaFinalFBalanza = Mid(CtaFinalFBalanza & "99999999999999999999", 1, 20)

        Dim mes_val As Integer = Month(dpFechaIni.Value)

        'OBTENEMOS EL MES ANTERIOR PARA PODER CONSULTAR SALDO ANTERIOR
        MesAntxn = mes_val - 1
        MesN = LCase(Conexiones.pubMesCorto(mes_val))

        'SI EL MES ES 1 ES ENERO Y LO CONSULTAMOS COMO ANT, YA QUE NO PERTENECE AL EJERCICIO
        If MesAntxn = 0 Then
            MesAntN = "ant"
        Else
            MesAntN = LCase(Conexiones.pubMesCorto(MesAntxn))
        End If

        ' For a January start MesAntxn is 0 and the column read is Saldo_ant.
        Sql = Sql + " Saldo_" & MesAntN & " AS saldo_ant1,      "

        ' Debe and haber for the start month come from that month's columns, so movements outside
        ' it are not counted.
        Sql = Sql + " Debe_" & MesN & " AS debe_mes,         "
        Sql = Sql + " Haber_" & MesN & " AS haber_mes,       "

        'OBTIENE EL MOVIMIENTO NETO
        Sql = Sql + " Debe_" & MesN & " - haber_" & MesN & " AS movto_neto,   "

        'OBTIENE EL SALDO ACTUAL QUE COMO CONCEPTO SUMA SALDO ANTERIO + MOVIMIENTO NETO
        Sql = Sql + " Saldo_" & MesN & " AS saldo_act        "

        Sql = Sql + " From CuentasCtb C, CtbSaldos S            "
        Sql = Sql + " Where S.id_cuentactb = C.id_cuentactb     "
        Sql = Sql + " And   S.id_empresa = '" & Trim(NetVariables.Glb_Id_Empresa) & "'  "
        Sql = Sql + " And   C.id_empresa = '" & Trim(NetVariables.Glb_Id_Empresa) & "'  "
        ' As in EstableceSql, the saldo row comes from the start date's year.
        Sql = Sql + " And   S.ejercicio  = '" & Year(dpFechaIni.Value) & "'         "

        If OptSumarizada.Checked Then
            Sql = Sql + " And  C.id_cuentactb = C.id_mayor      "
        End If
        ' Without the zero-balance option, rows whose start-month saldo, haber and debe are all
        ' zero are dropped in SQL rather than in code.
        If Not Chk_SaldoCero.Checked Then
            Sql = Sql + " And (saldo_" & MesN & " <> 0 "
            Sql = Sql + " Or haber_" & MesN & " <> 0 "
            Sql = Sql + " Or debe_" & MesN & " <> 0) "
        End If
        If Len(Trim(TxtCuentaInicial.Text)) > 0 Then
            If InStr(TxtCuentaInicial.Text, "%") > 0 Then
                Sql = Sql + " And S.id_cuentactb Like  '" & Replace(Trim(TxtCuentaInicial.Text), "'", "''") & "'    "
            Else
                Sql = Sql + " And S.id_cuentactb >= '" & Replace(Trim(TxtCuentaInicial.Text), "'", "''") & "'       "
            End If
        End If
        If Len(Trim(TxtCuentaFinal.Text)) > 0 Then
            If InStr(TxtCuentaFinal.Text, "%") > 0 Then
                Sql = Sql + " And S.id_cuentactb Like ('" & Replace(Trim(CtaFinalFBalanza), "'", "''") & "')               "
            Else
                Sql = Sql + " And S.id_cuentactb <= '" & Replace(Trim(CtaFinalFBalanza), "'", "''") & "'                   "
            End If
        End If
        Sql = Sql + " Order By C.id_cuentactb                                                   "
        ' Assigning to the function name sets its return value.
        EstableceSqlBalanza = Sql

    End Function

    ''' <summary>
    ''' Reads the EstableceSql query and copies each row's debe, haber, account and balances into
    ''' the next Cuentas entry. It adds four-character accounts to TotSaldo_Ant and TotMovto_Neto
    ''' without resetting them first. It returns True when the read finishes and False on any
    ''' exception.
    ''' </summary>
    Private Function CargarCuentas() As Boolean
        Dim Cuentas_a_Consulta As String
        Cuentas_a_Consulta = EstableceSql()
        Dim cmd As New SqlCommand
        Dim cuentaAct As Integer
        Dim Rs As SqlClient.SqlDataReader

        Try
            Cursor = Cursors.WaitCursor

            Dim CmdLocal As SqlClient.SqlCommand = New SqlClient.SqlCommand(Cuentas_a_Consulta, Glb_cnnServer)
            Rs = CmdLocal.ExecuteReader

            If Rs.HasRows Then
                Do While Rs.Read
                    ' Totals take only four-character account codes, as in the other readers.
                    If Len(Trim(Rs("id_cuentactb"))) = 4 Then
                        TotSaldo_Ant = TotSaldo_Ant + Rs("saldo_ant1")
                        TotMovto_Neto = TotMovto_Neto + Rs("movto_neto")
                    End If

                    ' Splits by nature as the other readers do: debit-natured rows keep stored
                    ' signs, and the others have their opening balance, closing balance and net
                    ' flipped so credit amounts read as positive.
                    If Mid(UCase(Rs("naturaleza")), 1, 1) = "D" Then
                        SaldoAnt = Rs("saldo_ant1")
                        SaldoDeudor = Rs("saldo_act")
                        SaldoAcreedor = 0
                        Movtoneto = Rs("movto_neto")
                        'SaldoDeudor
                        Cuentas(cuentaAct) = New BalanzaCtas
                        Cuentas(cuentaAct).Debe = Rs("Debe_mes")
                        Cuentas(cuentaAct).Haber = Rs("Haber_mes")
                        Cuentas(cuentaAct).NumCta = Rs("id_CuentaCtb")
                        Cuentas(cuentaAct).SaldoFin = SaldoAnt
                        Cuentas(0).SaldoIni = SaldoDeudor

                    Else
                        SaldoAnt = Rs("saldo_ant1") * -1
                        SaldoDeudor = 0
                        SaldoAcreedor = Rs("saldo_act") * -1
                        Movtoneto = Rs("movto_neto") * -1
                        'SaldoAcreedor
                        Cuentas(cuentaAct) = New BalanzaCtas
                        Cuentas(cuentaAct).Debe = Rs("Debe_mes")
                        Cuentas(cuentaAct).Haber = Rs("Haber_mes")
                        Cuentas(cuentaAct).NumCta = Rs("id_CuentaCtb")
                        Cuentas(cuentaAct).SaldoFin = SaldoAcreedor
                        Cuentas(cuentaAct).SaldoIni = SaldoAnt

                    End If
                    ' The counter serves both as the next array index and as the count shown in
                    ' the caption.
                    cuentaAct = cuentaAct + 1
                Loop

            End If

            ' The caption shows the product name and the number of rows read.
            Me.Text = My.Application.Info.ProductName & " ( " & cuentaAct & " Cuentas Contables Encontradas)"
            Cursor = Cursors.Default
            Rs.Close()
            Rs = Nothing

            Return True
        Catch ex As Exception
            Cursor = Cursors.Default
            Return False

        End Try

    End Function


    ''' <summary>
    ''' Builds the report table first and opens the report only if that succeeds. It then loads the
    ''' .rpt file from the reports folder under the application title, binds DtBalanzaComprobacion,
    ''' and fills the formula fields with the totals.
    ''' </summary>
    Private Sub BtnReporte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReporte.Click
        Dim formReporte As FrmReporte
        If GeneraBalanzaComprobacion() Then
            formReporte = New FrmReporte
            NombreReporteCrystal = "rptBalanzaComprobacionFechas.rpt"
            Reporte.Load(GlbRutaAccesoReportes & "\" & My.Application.Info.Title & "\" & NombreReporteCrystal)
            Reporte.SetDataSource(DtBalanzaComprobacion)

            ' Each total is wrapped in single quotes, so the formula text is a string literal
            ' holding the formatted number.
            Reporte.DataDefinition.FormulaFields("SaldoAnterior").Text = "'" & FormatNumber(TotSaldo_Ant, 2) & "'"
            Reporte.DataDefinition.FormulaFields("DebeDelMes").Text = "'" & FormatNumber(TotDebe_Mes, 2) & "'"
            Reporte.DataDefinition.FormulaFields("HaberDelMes").Text = "'" & FormatNumber(TotHaber_Mes, 2) & "'"
            Reporte.DataDefinition.FormulaFields("MovimientoNeto").Text = "'" & FormatNumber(TotMovto_Neto, 2) & "'"
            Reporte.DataDefinition.FormulaFields("SaldoDeudor").Text = "'" & FormatNumber(Tot_SaldoDeudor, 2) & "'"
            Reporte.DataDefinition.FormulaFields("SaldoAcreedor").Text = "'" & FormatNumber(Tot_SaldoAcreedor, 2) & "'"

            If OptSumarizada.Checked Then
                ' The caption is built with single quotes because the same text becomes the
                ' Periodo formula, where the quotes make it a string literal. The window title
                ' therefore shows them as well.
                formReporte.Text = "'Balanza de Comprobacion Sumarizada Por Rango de Fechas de " & Format(dpFechaIni.Value, "dd/MM/yyyy") & " al : " & Format(dpFechaFin.Value, "dd/MM/yyyy") & "'"
            Else
                formReporte.Text = "'Balanza de Comprobacion Detallada Por Rango de Fechas de " & Format(dpFechaIni.Value, "dd/MM/yyyy") & " al : " & Format(dpFechaFin.Value, "dd/MM/yyyy") & "'"
            End If

            Reporte.DataDefinition.FormulaFields("Periodo").Text = formReporte.Text
            formReporte.Visor.ReportSource = Reporte
            formReporte.WindowState = FormWindowState.Maximized
            formReporte.Show()
        End If
    End Sub

    ''' <summary>
    ''' Runs the same query and row logic as RellenaGrid without reprocessing saldos, showing a
    ''' loading box or shading rows. It fills DtBalanzaComprobacion with formatted text for the
    ''' report and returns True only when the query returned rows.
    ''' </summary>
    Private Function GeneraBalanzaComprobacion() As Boolean
        ' Any runtime error jumps to L0, which reports it and leaves the default False result.
        On Error GoTo L0
        Dim Cuentas_a_Consulta As String
        Cuentas_a_Consulta = EstableceSql()
        Cursor = Cursors.WaitCursor

        TotSaldo_Ant = 0
        TotDebe_Mes = 0
        TotHaber_Mes = 0
        TotMovto_Neto = 0
        Tot_SaldoDeudor = 0
        Tot_SaldoAcreedor = 0
        Dim CuentaRegistros = 0

        Dim SaldoDebe As Decimal = 0
        Dim SaldoHaber As Decimal = 0
        Barra.Value = 0
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(Cuentas_a_Consulta, Glb_cnnServer)

        Dim Rs As SqlClient.SqlDataReader = cmd.ExecuteReader
        ' Set before the date check, so the early exit on a reversed range returns False.
        GeneraBalanzaComprobacion = False

        'VALIDAMOS SI EL PERIODO CONSULTADO ES CORRECTO
        If dpFechaIni.Value.Date > dpFechaFin.Value.Date Then
            MsgBox("La Fecha Inicial es Mayor a la Fecha Final, Verifica Periodo a Consultar", MsgBoxStyle.Critical, "Periodo de Consulta Incorrecto")
            Rs.Close()
            Cursor = Cursors.Default
            Exit Function
        End If

        ' Cleared each time, so a second report does not carry the first report's rows.
        DtBalanzaComprobacion.Rows.Clear()

        If Rs.HasRows Then
            Do While Rs.Read

                SaldoDebe = 0
                SaldoHaber = 0
                Movtoneto = 0

                ' Afectable rows use the query's sums. Others are summed with one
                ' DebeOHaberAcumulado call each for "DEBE" and "HABER", which needs CtaFinalF as
                ' just set by EstableceSql.
                If Trim(UCase(Rs("Afectable"))) = "SI" Then
                    SaldoDebe = Rs("Debe")
                    SaldoHaber = Rs("Haber")

                Else
                    SaldoDebe = DebeOHaberAcumulado(Rs("id_empresa"), Rs("id_sucursal"), Rs("id_CuentaCtb"), Trim(CtaFinalF), Format(dpFechaIni.Value, "yyyy/MM/dd"), Format(dpFechaFin.Value, "yyyy/MM/dd"), Rs("Nivel"), "DEBE")
                    SaldoHaber = DebeOHaberAcumulado(Rs("id_empresa"), Rs("id_sucursal"), Rs("id_CuentaCtb"), Trim(CtaFinalF), Format(dpFechaIni.Value, "yyyy/MM/dd"), Format(dpFechaFin.Value, "yyyy/MM/dd"), Rs("Nivel"), "HABER")

                End If

                Movtoneto = SaldoDebe - SaldoHaber

                ' Same sign handling by nature as in RellenaGrid: credit-natured values are
                ' flipped so they read as positive.
                If Mid(UCase(Rs("naturaleza")), 1, 1) = "D" Then
                    SaldoAnt = Rs("saldo_ant1")
                    SaldoDeudor = SaldoAnt + Movtoneto
                    SaldoAcreedor = 0
                    Movtoneto = Movtoneto
                Else
                    SaldoAnt = Rs("saldo_ant1") * -1
                    SaldoDeudor = 0
                    SaldoAcreedor = (Rs("saldo_ant1") + Movtoneto) * -1
                    Movtoneto = Movtoneto * -1
                End If

                ' Same totals rule as the grid: only four-character accounts on consolidated rows
                ' with an empty branch. Both conditions are evaluated in full.
                If Len(Trim(Rs("id_cuentactb"))) = 4 And Rs("id_sucursal").ToString.Trim.Length <= 0 Then
                    TotSaldo_Ant += Rs("saldo_ant1")
                    ' Here the net total adds each row's net after the sign change by nature, and
                    ' only rows with an empty branch count.
                    TotMovto_Neto += Movtoneto
                    TotDebe_Mes += SaldoDebe
                    TotHaber_Mes += SaldoHaber

                    Tot_SaldoDeudor += SaldoDeudor
                    Tot_SaldoAcreedor += SaldoAcreedor
                End If

                ' The report table receives FormatNumber text rather than numbers. With the
                ' zero-balance option every row is kept; otherwise the rule below applies.
                If Chk_SaldoCero.Checked = True Then
                    rowTemp = DtBalanzaComprobacion.NewRow
                    rowTemp("id_cuentaCtb") = Trim(Rs("id_cuentaCtb"))
                    rowTemp("Nombre") = Trim(Rs("Nombre"))

                    rowTemp("SaldoAnterior") = FormatNumber(SaldoAnt, 2)
                    rowTemp("DebeDelMes") = FormatNumber(SaldoDebe, 2)
                    rowTemp("HaberDelMes") = FormatNumber(SaldoHaber, 2)
                    rowTemp("MovimientoNeto") = FormatNumber(Movtoneto, 2)
                    rowTemp("SaldoDeudor") = FormatNumber(SaldoDeudor, 2)
                    rowTemp("SaldoAcreedor") = FormatNumber(SaldoAcreedor, 2)

                    DtBalanzaComprobacion.Rows.Add(rowTemp)
                Else

                    If SaldoDebe <> 0 Or SaldoHaber <> 0 Or SaldoAnt <> 0 Then
                        rowTemp = DtBalanzaComprobacion.NewRow
                        rowTemp("id_cuentaCtb") = Trim(Rs("id_cuentaCtb"))
                        rowTemp("Nombre") = Trim(Rs("Nombre"))

                        rowTemp("SaldoAnterior") = FormatNumber(SaldoAnt, 2)
                        rowTemp("DebeDelMes") = FormatNumber(SaldoDebe, 2)
                        rowTemp("HaberDelMes") = FormatNumber(SaldoHaber, 2)
                        rowTemp("MovimientoNeto") = FormatNumber(Movtoneto, 2)
                        rowTemp("SaldoDeudor") = FormatNumber(SaldoDeudor, 2)
                        rowTemp("SaldoAcreedor") = FormatNumber(SaldoAcreedor, 2)

                        DtBalanzaComprobacion.Rows.Add(rowTemp)
                    End If

                End If

                ' Progress counts every row read, not just the rows added to the table.
                CuentaRegistros = CuentaRegistros + 1
                Barra.Maximum = CuentaRegistros
                Barra.Value = Barra.Value + 1
            Loop
            ' True means rows were read, even if the zero filter kept none of them in the table.
            GeneraBalanzaComprobacion = True
        Else
            GeneraBalanzaComprobacion = False
            Cursor = Cursors.Default
            MsgBox("No se Encontraron Registros de los Saldos Contables", MsgBoxStyle.Information, "Búsqueda de Saldos Contables")
        End If

        ' Completes the bar and closes the reader on the normal path.
        Barra.Value = Barra.Maximum
        Cursor = Cursors.Default
        Rs.Close()
        Rs = Nothing
        Exit Function
' Error exit: drops the reader reference, restores the cursor and shows the error text. The
' function returns False.
L0:
        Rs = Nothing
        Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGrid )")

    End Function


End Class
