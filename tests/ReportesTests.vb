Imports System.Reflection
Imports elraVia

'Reports (REPORTES) on entries posted through the program in 2033 (company 01, accounts 97..):
'February sale 300; March sale 1000 and a purchase 200; April expenses 50 + 20; May a warehouse
'entry of 50. Trial balances, ledger, journal, analyses, analytics and the warehouse check.
<TestFixture>
Public Class ReportesTests

    ''' <summary>
    ''' WithEvents lets Guardado_Tick handle this timer; it runs only while the balance is being
    ''' exported.
    ''' </summary>
    Private WithEvents Guardado As Timer
    ''' <summary>
    ''' Path that Guardado_Tick types into the save dialog.
    ''' </summary>
    Private Archivo As String

    ''' <summary>
    ''' Runs once for the fixture: clears series R97, the 2033 balances and the test accounts, then
    ''' recreates the accounts and posts the five entries.
    ''' </summary>
    <OneTimeSetUp>
    Public Sub Datos()
        Entrar()
        For Each Tabla As String In {"PolizasCapturaDet", "PolizasCaptura", "PolizasDet", "Polizas"}
            Sql("Delete From " & Tabla & " Where id_empresa = '01' And serie = 'R97'")
        Next
        ' Every 2033 balance of company 01 is removed, so the year's balances come only from the
        ' postings below.
        Sql("Delete From CtbSaldos Where id_empresa = '01' And ejercicio = 2033")
        Sql("Delete From CuentasCtb Where id_empresa = '01' And (id_cuentactb Like '97%' Or id_cuentactb In ('6102.97', '6102.97.01', '6101.02.97'))")
        ' Each row is code, name, nature (D debit, A credit) and whether it is postable; 9701,
        ' 9741 and 6102.97 are summary accounts.
        Dim Cuentas(,) As String = {{"9701", "CAJA", "D", "NO"}, {"9701.01", "CAJA GENERAL", "D", "SI"}, {"9721", "PROVEEDORES", "A", "SI"},
            {"9741", "VENTAS", "A", "NO"}, {"9741.01", "VENTAS CONTADO", "A", "SI"}, {"6102.97", "GASTOS DE VENTA R97", "D", "NO"},
            {"6102.97.01", "PUBLICIDAD R97", "D", "SI"}, {"6101.02.97", "INTERESES R97", "D", "SI"}}
        For i As Integer = 0 To Cuentas.GetUpperBound(0)
            ' The level is the number of dot-separated parts ("9701.01" gives 2, "6102.97.01"
            ' gives 3), and the major account is the first four characters ("6101.02.97" gives
            ' "6101").
            Sql("Insert Into CuentasCtb (id_empresa, id_cuentactb, id_mayor, nombre, nivel, naturaleza, afectable) Values ('01', @C, @M, @N, @Nivel, @Nat, @A)",
                "@C", Cuentas(i, 0), "@M", Left(Cuentas(i, 0), 4), "@N", Cuentas(i, 1), "@Nivel", Cuentas(i, 0).Split("."c).Length,
                "@Nat", If(Cuentas(i, 2) = "D", "DEUDORA", "ACREEDORA"), "@A", Cuentas(i, 3))
        Next
        Postea("R97-01", #2/10/2033#, "9701.01", 300, 0, "9741.01", 0, 300)
        Postea("R97-02", #3/5/2033#, "9701.01", 1000, 0, "9741.01", 0, 1000)
        Postea("R97-03", #3/20/2033#, "9701.01", 200, 0, "9721", 0, 200)
        ' Three lines: 50 and 20 debit against 70 credit to 9721.
        Postea("R97-04", #4/12/2033#, "6102.97.01", 50, 0, "6101.02.97", 20, 0, "9721", 0, 70)
        Postea("R97-05", #5/10/2033#, "9701.01", 50, 0, "9721", 0, 50)
    End Sub

    ''' <summary>
    ''' Each test checks the session and starts with fresh dialog state that answers Yes.
    ''' </summary>
    <SetUp>
    Public Sub Iniciar()
        Entrar()
        Dialogos.Iniciar()
        Dialogos.Respuesta = MsgBoxResult.Yes
    End Sub

    ''' <summary>
    ''' Logs in again only when there is no user or the main screen is on another company, and
    ''' always sets company 01 afterwards. Pantallas.Entrar is written in full because a plain
    ''' Entrar here would call this method itself.
    ''' </summary>
    Private Sub Entrar()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        If Glb_Usuario = "" OrElse Principal.CboEmpresas.Text <> "01" Then
            Dialogos.Iniciar()
            Pantallas.Entrar()
        End If
        Glb_Id_Empresa = "01"
    End Sub

    'A captured entry of series R97 (lines: account, debit, credit) posted by the program.
    Private Shared Sub Postea(ByVal Poliza As String, ByVal Fecha As Date, ByVal ParamArray Lineas() As Object)
        ' The number comes from the last two characters of the key ("R97-04" gives 4), and the
        ' period is yyyyMM (10 Feb 2033 gives "203302").
        Sql("Insert Into PolizasCaptura (id_empresa, id_sucursal, fecha, serie, numero, poliza, periodo, concepto, usuario, estatus) Values ('01', '001', @F, 'R97', @N, @P, @Per, @P, 'ADMIN', 'AGREGAR')",
            "@F", Fecha, "@N", CInt(Right(Poliza, 2)), "@P", Poliza, "@Per", Format(Fecha, "yyyyMM"))
        For i As Integer = 0 To Lineas.Length - 3 Step 3
            ' CDec turns the integer arguments into Decimal. Only R97-05 gets reference "970001",
            ' the warehouse movement tied to that entry in the warehouse test.
            Sql("Insert Into PolizasCapturaDet (id_empresa, id_sucursal, fecha, serie, numero, poliza, renglon, periodo, id_cuentactb, concepto, debe, haber, referencia) " &
                "Values ('01', '001', @F, 'R97', @N, @P, @R, @Per, @C, 'ASIENTO', @D, @H, @Ref)", "@F", Fecha, "@N", CInt(Right(Poliza, 2)), "@P", Poliza,
                "@R", i \ 3 + 1, "@Per", Format(Fecha, "yyyyMM"), "@C", Lineas(i), "@D", CDec(Lineas(i + 1)), "@H", CDec(Lineas(i + 2)), "@Ref", If(Poliza = "R97-05", "970001", ""))
        Next
        ' The message names the entry, so a failed posting in setup shows which one failed.
        Assert.That(SP_ActualizaPoliza("01", Poliza), [Is].True, "no se actualizó " & Poliza)
    End Sub

    'The rows of a grid whose column has the given text, and a cell of one as a number.
    Private Shared Function Filas(ByVal Grid As DataGridView, ByVal Columna As String, ByVal Texto As String) As List(Of DataGridViewRow)
        ' Trim and appending "" make empty cells match "" and padded values match the plain text.
        Return Grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Trim(r.Cells(Columna).Value & "") = Texto).ToList()
    End Function

    Private Shared Function Num(ByVal Fila As DataGridViewRow, ByVal Columna As String) As Decimal
        ' CDec reads text in the current es-MX culture, so a cell showing "1,200.00" gives 1200.
        Return CDec(Fila.Cells(Columna).Value)
    End Function

    'The rows of the report last opened in the viewer, and one of them by account.
    Private Shared Function Impreso() As DataTable
        ' Last() is the most recently opened report viewer.
        Return Application.OpenForms.OfType(Of FrmReporte)().Last().Visor.ReportSource.DataSource
    End Function

    Private Shared Function Impreso(ByVal Cuenta As String) As DataRow
        ' Single fails when the account is missing or printed more than once, so each lookup also
        ' checks that the account appears exactly once.
        Return Impreso().Select("id_cuentaCtb = '" & Cuenta & "'").Single()
    End Function

    'What a formula of the report last opened in the viewer prints.
    Private Shared Function Formula(ByVal Nombre As String) As String
        Return Application.OpenForms.OfType(Of FrmReporte)().Last().Visor.ReportSource.DataDefinition.FormulaFields(Nombre).Value
    End Function

    ''' <summary>
    ''' Adds the value to the list when it is missing, then selects it and sets the text, so a year
    ''' the list doesn't offer can still be chosen.
    ''' </summary>
    Private Shared Sub Elige(ByVal Combo As ComboBox, ByVal Valor As Object)
        If Not Combo.Items.Contains(Valor) Then Combo.Items.Add(Valor)
        Combo.SelectedItem = Valor
        Combo.Text = Valor.ToString()
    End Sub

    'Answers the program's save dialog (Mono's FileDialog) with Archivo.
    Private Sub Guardado_Tick(sender As Object, e As EventArgs) Handles Guardado.Tick
        ' The open forms are copied to a list first because clicking the dialog's button closes a
        ' form while the loop runs.
        For Each Ventana As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' The dialog is found by its type name, and its parts are read through non-public
            ' fields.
            If Ventana.GetType().Name = "DialogForm" AndAlso Ventana.Visible Then
                Dim Dialogo As Object = Ventana.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Ventana)
                Dim Campo = Function(n As String) GetType(FileDialog).GetField(n, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Dialogo)
                ' Types the path and presses the save button, as a user would.
                CType(Campo("fileNameComboBox"), ComboBox).Text = Archivo
                CType(Campo("openSaveButton"), Button).PerformClick()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens the trial balance for March 2033 at level 2 with Cuenta as both ends of the range. The
    ''' default "97" covers every test account, and Sucursales adds the branch rows.
    ''' </summary>
    Private Function Balanza(Optional ByVal Cuenta As String = "97", Optional ByVal Sucursales As Boolean = False) As frmBalanzaCom
        Dim F As New frmBalanzaCom
        F.Show()
        F.CboEjercicioConsulta.Text = "2033"
        F.CboMesConsulta.SelectedItem = "03"
        F.CboNivelConsulta.SelectedItem = "2"
        F.TxtCuentaInicial.Text = Cuenta
        F.TxtCuentaFinal.Text = Cuenta
        F.ChkIncluirSucursal.Checked = Sucursales
        Evento(F, "cmdRefrescar_Click")
        Return F
    End Function

    <Test>
    Public Sub LaBalanzaDelMesRegeneraSaldosYCuadra()
        ' March movements and balances are zeroed first, so the expected figures can only come
        ' from the screen rebuilding them from the posted entries.
        Sql("Update CtbSaldos Set debe_mar = 0, haber_mar = 0, saldo_mar = 0 Where id_empresa = '01' And ejercicio = 2033")
        Dim F As frmBalanzaCom = Balanza()
        ' Each array is opening balance, debit, credit, debit balance and credit balance. For
        ' 9701: 300 from February, 1000 + 200 debited in March, 1500 at the end.
        Dim Esperado As New Dictionary(Of String, Decimal()) From {
            {"9701", {300, 1200, 0, 1500, 0}}, {"9701.01", {300, 1200, 0, 1500, 0}}, {"9721", {0, 0, 200, 0, 200}},
            {"9741", {300, 0, 1000, 0, 1300}}, {"9741.01", {300, 0, 1000, 0, 1300}}}
        For Each Cuenta In Esperado
            Dim Fila As DataGridViewRow = Filas(F.Grid, "ColCuentaCtb", Cuenta.Key).Single()
            Dim Cifras() As Decimal = {Num(Fila, "ColSaldoAnterior"), Num(Fila, "ColDebeDelMes"), Num(Fila, "ColHaberDelMes"), Num(Fila, "ColSaldoDeudor"), Num(Fila, "ColSaldoAcreedor")}
            Assert.That(Cifras, [Is].EqualTo(Cuenta.Value), Cuenta.Key)
            ' Debit accounts add debit minus credit and credit accounts subtract it. For 9741: 300
            ' + (-1)(0 - 1000) = 1300 = 0 + 1300.
            Dim Naturaleza As Integer = If(Cuenta.Key.StartsWith("9701"), 1, -1)
            Assert.That(Cifras(0) + Naturaleza * (Cifras(1) - Cifras(2)), [Is].EqualTo(Cifras(3) + Cifras(4)), Cuenta.Key)
        Next
        Dim Total As DataGridViewRow = F.Grid.Rows(F.Grid.Rows.Count - 1)
        Assert.That(Total.Cells("ColNombreCuentaCtb").Value, [Is].EqualTo("TOTAL :"))
        ' The total debit is 1200, not 2400, although both 9701 and 9701.01 show 1200, so a
        ' summary account and its subaccount are not both counted. The credit is 200 + 1000.
        Assert.That(Num(Total, "ColDebeDelMes"), [Is].EqualTo(1200D).And.EqualTo(Num(Total, "ColHaberDelMes")))
        ' Debit balances total 1500 (9701) and credit balances 200 + 1300, so the balance comes
        ' out even.
        Assert.That(Num(Total, "ColSaldoDeudor"), [Is].EqualTo(1500D).And.EqualTo(Num(Total, "ColSaldoAcreedor")))
        Assert.That(Dialogos.Mensajes, Has.Some.Contains("Correcto"))
        F.Close()
    End Sub

    'With the branch rows shown, the totals count each account once, on screen and in print.
    <Test>
    Public Sub LaBalanzaConSucursalesTotalizaCadaCuentaUnaVez()
        Dim F As frmBalanzaCom = Balanza("9701", True)
        Dim Total As DataGridViewRow = F.Grid.Rows(F.Grid.Rows.Count - 1)
        ' With only 9701 and its branch rows, the totals equal one account's figures (300, 1200,
        ' 1200), not a doubled sum.
        Assert.That({Num(Total, "ColSaldoAnterior"), Num(Total, "ColDebeDelMes"), Num(Total, "ColMovimientoNeto")}, [Is].EqualTo({300D, 1200D, 1200D}))
        Evento(F, "BtnReporte_Click")
        ' The printed formulas use es-MX formatting with thousands separators.
        Assert.That({Formula("SaldoAnterior"), Formula("DebeDelMes"), Formula("MovimientoNeto")}, [Is].EqualTo({"300.00", "1,200.00", "1,200.00"}))
        F.Close()
    End Sub

    <Test>
    Public Sub LaBalanzaSeExportaAUnLibroQueSeLee()
        Dim F As frmBalanzaCom = Balanza()
        ' A fixed name that is deleted first, so the workbook read below is the one written by
        ' this export. File.Delete does not fail when the file is missing.
        Archivo = IO.Path.Combine(IO.Path.GetTempPath(), "balanza_r97.xlsx")
        IO.File.Delete(Archivo)
        ' The timer checks for the save dialog every 100 ms while the export call waits on it.
        Guardado = New Timer With {.Interval = 100}
        Guardado.Start()
        Evento(F, "ExportarBalanzaExcel")
        Guardado.Stop()
        Using Libro As New OfficeOpenXml.ExcelPackage(New IO.FileInfo(Archivo))
            Dim Hoja = Libro.Workbook.Worksheets("Balanza")
            Assert.That(Hoja.Cells(1, 1).Text, [Is].EqualTo("BALANZA DE COMPROBACIÓN"))
            ' Searches from row 6 to the last used row for the one with "9701.01" in any column.
            Dim Renglon = Enumerable.Range(6, Hoja.Dimension.End.Row - 5).First(Function(r) Enumerable.Range(1, Hoja.Dimension.End.Column).Any(Function(c) Hoja.Cells(r, c).Text = "9701.01"))
            ' Only cells holding numbers are kept, which drops the code and name text.
            Dim Numeros = Enumerable.Range(1, Hoja.Dimension.End.Column).Select(Function(c) Hoja.Cells(Renglon, c).Value).OfType(Of Double)().ToList()
            Assert.That(Numeros, [Is].EqualTo({300.0, 1200.0, 0.0, 1200.0, 1500.0, 0.0}))
            Assert.That(Hoja.Cells(Hoja.Dimension.End.Row, 1).Text, [Is].EqualTo("TOTALES"))
        End Using
        F.Close()
    End Sub

    <Test>
    Public Sub ElAuxiliarDeCuentaEntreFechasLlevaElSaldoYSeImprime()
        Dim F As New frmAuxCuentasCTB
        F.Show()
        F.TxtCuentaInicial.Text = "9701.01"
        F.TxtCuentaFinal.Text = "9701.01"
        F.cboSucursal.Text = "TODAS"
        F.dpFechaIni.Value = #3/1/2033#
        F.dpFechaFin.Value = #3/31/2033#
        Evento(F, "cmdRefrescar_Click")
        Dim Renglones = Filas(F.Grid, "ColId_CuentaCtb", "9701.01")
        ' Order 0 is the opening row, 1 each March entry and 2 the closing row. The balance runs
        ' 300, 1300 (+1000), 1500 (+200), and the closing row shows 1500 with the month's 1200
        ' debit.
        Assert.That(Renglones.Select(Function(r) r.Cells("ColOrden").Value & "").ToList(), [Is].EqualTo({"0", "1", "1", "2"}))
        Assert.That(Renglones.Select(Function(r) Num(r, "ColSaldoActual")).ToList(), [Is].EqualTo({300D, 1300D, 1500D, 1500D}))
        Assert.That(Num(Renglones(3), "ColDebe"), [Is].EqualTo(1200D))
        Evento(F, "BtnReporte_Click")
        Dim Visor = Application.OpenForms.OfType(Of FrmReporte)().Last().Visor
        ' One printed row for each of the four grid rows.
        Assert.That(Visor.ReportSource.DataSource.Rows.Count, [Is].EqualTo(4))
        Assert.That(Visor.ReportSource.DataDefinition.FormulaFields("Empresa").Value, [Is].EqualTo(GLb_NombreEmpresa))
        F.Close()
    End Sub

    <Test>
    Public Sub ElAuxiliarSinConsultarNoImprime()
        Dim F As New frmAuxCuentasCTB
        F.Show()
        Evento(F, "BtnReporte_Click")
        Assert.That(Dialogos.Mensajes, Has.Some.Contains("No hay información para imprimir"))
        F.Close()
    End Sub

    <Test>
    Public Sub ElDiarioGeneralMuestraCadaPolizaCuadrada()
        Dim F As New frmDiarioGenCTB
        F.Show()
        F.CboSerie.Text = "TODAS"
        F.dpFechaIni.Value = #3/1/2033#
        F.dpFechaFin.Value = #3/31/2033#
        Evento(F, "cmdRefrescar_Click")
        ' March has two entries with two lines each, so four lines carry keys starting "R97-0".
        Assert.That(F.Grid.Rows.Cast(Of DataGridViewRow).Count(Function(r) (r.Cells("ColPolizadet").Value & "").StartsWith("R97-0")), [Is].EqualTo(4))
        Dim Totales = Filas(F.Grid, "ColNombreCuentaCtb", "Totales de Poliza")
        ' One total row per entry: 1000 for R97-02 and 200 for R97-03, with debit equal to credit.
        Assert.That(Totales.Select(Function(r) Num(r, "ColDebe")).ToList(), [Is].EqualTo({1000D, 200D}))
        Assert.That(Totales.Select(Function(r) Num(r, "ColHaber")).ToList(), [Is].EqualTo({1000D, 200D}))
        Evento(F, "BtnReporte_Click")
        Assert.That(Impreso().Rows.Cast(Of DataRow).Select(Function(r) r("Empresa")).Distinct(), [Is].EqualTo({"01"}))
        F.Close()
    End Sub

    'The detailed trial balance by dates of the accounts under Cuenta, to level 2.
    Private Shared Function BalanzaPorFechas(ByVal Ini As Date, ByVal Fin As Date, ByVal Cuenta As String, Optional ByVal Sucursales As Boolean = False) As frmBalanzaComFechas
        ' The detailed trial balance to level 2 for dates Ini to Fin, with Cuenta as both ends of
        ' the range.
        Dim F As New frmBalanzaComFechas
        F.Show()
        F.dpFechaIni.Value = Ini
        F.dpFechaFin.Value = Fin
        F.CboNivelConsulta.SelectedItem = "2"
        F.OptDetallada.Checked = True
        F.TxtCuentaInicial.Text = Cuenta
        F.TxtCuentaFinal.Text = Cuenta
        F.ChkIncluirSucursal.Checked = Sucursales
        Evento(F, "cmdRefrescar_Click")
        Return F
    End Function

    <Test>
    Public Sub LaBalanzaPorFechasSumaLasSubcuentas()
        ' From 6 March the opening balance includes February's 300 and the 1000 of 5 March (1300).
        ' The period brings the 200 of 20 March, ending at 1500; summary 9701 shows the same
        ' figures.
        Dim F = BalanzaPorFechas(#3/6/2033#, #3/31/2033#, "97")
        Dim Fila = Filas(F.Grid, "ColCuentaCtb", "9701.01").First()
        Assert.That({Num(Fila, "ColSaldoAnterior"), Num(Fila, "ColDebeDelMes"), Num(Fila, "ColSaldoDeudor")}, [Is].EqualTo({1300D, 200D, 1500D}))
        Dim Mayor = Filas(F.Grid, "ColCuentaCtb", "9701").First()
        Assert.That({Num(Mayor, "ColSaldoAnterior"), Num(Mayor, "ColDebeDelMes"), Num(Mayor, "ColSaldoDeudor")}, [Is].EqualTo({1300D, 200D, 1500D}))
        Evento(F, "BtnReporte_Click")
        Assert.That(Impreso("9701")("DebeDelMes"), [Is].EqualTo("200.00"))
        F.Close()
    End Sub

    'A credit account's opening balance is the one before the period, on screen and in print.
    <Test>
    Public Sub LaBalanzaPorFechasDaElSaldoAnteriorDeUnaAcreedora()
        Dim F = BalanzaPorFechas(#4/1/2033#, #4/30/2033#, "97")
        Dim Fila = Filas(F.Grid, "ColCuentaCtb", "9721").First()
        ' 9721 opens April at March's 200 credit, receives 70 more and ends at 270.
        Assert.That({Num(Fila, "ColSaldoAnterior"), Num(Fila, "ColHaberDelMes"), Num(Fila, "ColSaldoAcreedor")}, [Is].EqualTo({200D, 70D, 270D}))
        Evento(F, "BtnReporte_Click")
        Assert.That(Impreso("9721")("SaldoAnterior"), [Is].EqualTo("200.00"))
        F.Close()
    End Sub

    'From mid-month, a credit account's opening adds the earlier days of the month as debe - haber.
    <Test>
    Public Sub LaBalanzaPorFechasDesdeMedioMesDaElSaldoAnteriorDeUnaAcreedora()
        Dim F = BalanzaPorFechas(#3/6/2033#, #3/31/2033#, "9741", True)
        Dim Renglones = Filas(F.Grid, "ColCuentaCtb", "9741.01")
        ' 9741.01 appears once without a branch and once for branch 001.
        Assert.That(Renglones.Select(Function(r) r.Cells("ColSucursal").Value & "").ToList(), [Is].EqualTo({"", "001"}))
        For Each Renglon As DataGridViewRow In Renglones
            ' Opening is 300 + 1000 (5 March), and with no later March movement both rows end at
            ' 1300.
            Assert.That({Num(Renglon, "ColSaldoAnterior"), Num(Renglon, "ColSaldoAcreedor")}, [Is].EqualTo({1300D, 1300D}))
        Next
        Evento(F, "BtnReporte_Click")
        Assert.That(Impreso().Select("id_cuentaCtb = '9741.01'").Select(Function(r) r("SaldoAnterior")), [Is].EqualTo({"1,300.00", "1,300.00"}))
        F.Close()
    End Sub

    'With the branch rows shown, the printed totals count each account once.
    <Test>
    Public Sub LaBalanzaPorFechasConSucursalesTotalizaCadaCuentaUnaVez()
        Dim F = BalanzaPorFechas(#3/6/2033#, #3/31/2033#, "9701", True)
        Evento(F, "BtnReporte_Click")
        ' The printed totals equal one account's figures (1300, 200, 1500), so the branch rows are
        ' not added again.
        Assert.That({Formula("SaldoAnterior"), Formula("DebeDelMes"), Formula("SaldoDeudor")}, [Is].EqualTo({"1,300.00", "200.00", "1,500.00"}))
        F.Close()
    End Sub

    'A pattern in the account boxes keeps its matches, a summary account with its subaccounts' sums.
    <Test>
    Public Sub LaBalanzaPorFechasAceptaUnPatronDeCuentas()
        Dim F = BalanzaPorFechas(#3/6/2033#, #3/31/2033#, "97%")
        ' 9701's period debit is the 200 of 20 March, the sum of its subaccount 9701.01.
        Assert.That(Num(Filas(F.Grid, "ColCuentaCtb", "9701").First(), "ColDebeDelMes"), [Is].EqualTo(200D))
        F.Close()
    End Sub

    <Test>
    Public Sub LaBalanzaPorFechasRechazaUnPeriodoAlReves()
        Dim F As New frmBalanzaComFechas
        F.Show()
        ' The screen opens with today in both boxes: one day, not a reversed period.
        Evento(F, "cmdRefrescar_Click")
        Assert.That(Dialogos.Mensajes, Has.None.Contains("La fecha inicial es mayor"))
        F.dpFechaIni.Value = #3/31/2033#
        F.dpFechaFin.Value = #3/1/2033#
        Evento(F, "cmdRefrescar_Click")
        Assert.That(Dialogos.Mensajes, Has.Some.Contains("La fecha inicial es mayor"))
        ' The reversed period shows the message and leaves the grid empty.
        Assert.That(F.Grid.Rows.Count, [Is].EqualTo(0))
        F.Close()
    End Sub

    <Test>
    Public Sub LaBalanzaEntreFechasMuestraElSaldoDelMesAnterior()
        Dim F As New frmBalanzaFechas
        F.Show()
        Elige(F.CboEjercicioConsulta, "2033")
        F.CboMesConsulta.SelectedItem = "04"
        F.OptDetallada.Checked = True
        F.TxtCuentaInicial.Text = "97"
        F.TxtCuentaFinal.Text = "97"
        Evento(F, "cmdRefrescar_Click")
        ' April's opening balance for 9701.01 is the March close, 300 + 1000 + 200 = 1500, and
        ' 9721 ends April at 200 + 70 = 270.
        Assert.That(Num(Filas(F.Grid, "ColCuentaCtb", "9701.01").Single(), "ColSaldoAnterior"), [Is].EqualTo(1500D))
        Assert.That(Num(Filas(F.Grid, "ColCuentaCtb", "9721").Single(), "ColSaldoAcreedor"), [Is].EqualTo(270D))
        F.Close()
    End Sub

    <Test>
    Public Sub ElDiarioPorCuentaTotalizaCadaCuenta()
        Dim F As New FrmDiarioGenCtaCtb
        F.Show()
        F.dpFechaIni.Value = #3/1/2033#
        F.dpFechaFin.Value = #3/31/2033#
        Evento(F, "cmdRefrescar_Click")
        ' Two March lines for 9701.01 (1000 and 200); the row right after the last one holds the
        ' account's 1200 total.
        Assert.That(Filas(F.Grid, "ColCuentaCtb", "9701.01").Count, [Is].EqualTo(2))
        Dim Fila As Integer = Filas(F.Grid, "ColCuentaCtb", "9701.01").Last().Index + 1
        Assert.That(Num(F.Grid.Rows(Fila), "ColDebe"), [Is].EqualTo(1200D))
        F.Close()
    End Sub

    <Test>
    Public Sub ElLibroMayorMuestraLosSaldosDelMes()
        Dim F As New frmLibroMayorCTB
        F.Show()
        F.CboEmpresaConsulta.Text = "01"
        F.CboEjercicioConsulta.Text = "2033"
        F.CboMesConsulta.SelectedItem = "03"
        Evento(F, "cmdRefrescar_Click")
        Dim Fila = Filas(F.Grid, "ColId_CuentaCtb", "9741").Single()
        ' 9741 closes February at 300 and March at 300 + 1000.
        Assert.That({Num(Fila, "ColSaldoFebrero"), Num(Fila, "ColSaldoMarzo")}, [Is].EqualTo({300D, 1300D}))
        F.Close()
    End Sub

    <Test>
    Public Sub LosAnalisisMensualYAnualMuestranElMovimientoDelMes()
        Dim Mensual As New FrmAnaMenCtasCtb
        Mensual.Show()
        Mensual.CboEjercicioConsulta.Text = "2033"
        Mensual.CboMesConsulta.SelectedItem = "03"
        Mensual.TxtidMayor.Text = "9701.01"
        Evento(Mensual, "cmdRefrescar_Click")
        Dim Fila = Filas(Mensual.Grid, "ColCuenta", "9701.01").Single()
        ' 300 carried from February, 1200 in March, 1500 at the end.
        Assert.That({Num(Fila, "ColSaldoMesAnt"), Num(Fila, "ColMesActual"), Num(Fila, "ColSaldoActual")}, [Is].EqualTo({300D, 1200D, 1500D}))
        Mensual.Close()
        Dim Anual As New frmAnaAnualCtasCtb
        Anual.Show()
        Anual.CboEjercicioConsulta.Text = "2033"
        Anual.CboMesConsulta.SelectedItem = "03"
        Anual.TxtCuenta.Text = "97"
        Evento(Anual, "cmdRefrescar_Click")
        Fila = Filas(Anual.Grid, "ColCuenta", "9741").Single()
        ' For 9741: 300 carried in and 300 from February, 1000 in March, 1300 at the end.
        Assert.That({Num(Fila, "ColSaldoMesAnt"), Num(Fila, "ColPorElMesAnt"), Num(Fila, "ColMesActual"), Num(Fila, "ColSaldoActual")}, [Is].EqualTo({300D, 300D, 1000D, 1300D}))
        Anual.Close()
    End Sub

    <Test>
    Public Sub ElAnalisisAuxiliarDelMesListaLasPolizas()
        Dim F As New FrmAnalisisAuxiliar
        F.Show()
        F.TxtCuentaInicial.Text = "9701.01"
        F.CboEjercicioConsulta.Text = "2033"
        F.CboMesConsulta.Text = "03"
        F.CboSucursal.Text = "TODAS"
        F.RellenaGrid()
        ' One "Ver" row for each of the two March entries on 9701.01, and a net movement of 1000 +
        ' 200.
        Assert.That(Filas(F.Grid, "ColVerPoliza", "Ver").Count, [Is].EqualTo(2))
        Assert.That(Num(Filas(F.Grid, "ColConcepto", "MOVIMIENTO NETO :").Single(), "ColDebe"), [Is].EqualTo(1200D))
        F.Close()
    End Sub

    'The account picked in the selector is named from the company in use.
    <Test>
    Public Sub ElAnalisisAuxiliarNombraLaCuentaElegida()
        Dim F As New FrmAnalisisAuxiliar
        F.Show()
        ' The selector's actions are set up before the button that opens it is clicked.
        Atiende(Of FrmSelCuentaContable)(Sub(d)
                                               d.txtFiltro.Text = "9701.01"
                                               d.cmdRefrescar.PerformClick()
                                               d.cmdAceptar.PerformClick()
                                           End Sub)
        F.BtnBuscaCuenta1.PerformClick()
        Assert.That(F.TxtNombreCuentaInicial.Text, [Is].EqualTo("CAJA GENERAL"))
        F.Close()
    End Sub

    'Before any query the grid is empty: Ver and Copiar do nothing.
    <Test>
    Public Sub ElAnalisisAuxiliarSinConsultaNoVeNiCopia()
        Dim F As New FrmAnalisisAuxiliar
        F.Show()
        ' The grid is empty; the test passes if neither click fails.
        Evento(F, "Cmd_VerPoliza_Click")
        Evento(F, "Cmd_CopiarPoliza_Click")
        F.Close()
    End Sub

    'Unposting the month's only entry (keyed as the program keys it) leaves a net of zero, under Haber only.
    <Test>
    Public Sub ElAnalisisAuxiliarDesactualizaYRecalculaElNeto()
        ' The last two characters "01" give number 1. It is the only January entry, 40 on each
        ' side.
        Postea("0120330110R97000001", #1/10/2033#, "9701.01", 40, 0, "9741.01", 0, 40)
        Dim F As New FrmAnalisisAuxiliar
        F.Show()
        F.TxtCuentaInicial.Text = "9701.01"
        F.CboEjercicioConsulta.Text = "2033"
        F.CboMesConsulta.Text = "01"
        F.RellenaGrid()
        F.Grid.CurrentCell = F.Grid.Rows(0).Cells(0)
        ' The copy form accepts as soon as it opens.
        Atiende(Of frmCtbCopiarPoliza)(Sub(d) Evento(d, "CmdAceptar_Click"))
        Evento(F, "Cmd_CopiarPoliza_Click")
        Dim Neto = F.Grid.Rows(F.Grid.Rows.Count - 1)
        ' After un-posting the month's only entry, the net row shows nothing under Debe and "0.00"
        ' under Haber.
        Assert.That({Neto.Cells("ColDebe").Value, Neto.Cells("ColHaber").Value}, [Is].EqualTo({"", "0.00"}))
        F.Close()
    End Sub

    <Test>
    Public Sub ElAnalisisAuxiliarPorFechasListaLasPolizas()
        Dim F As New frmAnalisisAuxiliarFechas
        F.Show()
        F.TxtCuentaInicial.Text = "9701.01"
        F.CboSucursal.Text = "TODAS"
        F.dpFechaIni.Value = #3/1/2033#
        F.dpFechaFin.Value = #4/30/2033#
        F.RellenaGrid()
        ' Between March and April only the 1000 and 200 entries touch 9701.01; the April entry
        ' uses other accounts.
        Assert.That(Filas(F.Grid, "ColVerPoliza", "Ver").Select(Function(r) Num(r, "ColDebe")).ToList(), [Is].EqualTo({1000D, 200D}))
        F.Close()
    End Sub

    <Test>
    Public Sub ElAnalisisDeCuentaDaCadaMes()
        Dim F As New frmAnalisisCta
        F.Show()
        F.TxtCuentaInicial.Text = "9741.01"
        F.CboEjercicioConsulta.Text = "2033"
        F.CboMesConsulta.Text = "03"
        Evento(F, "cmdRefrescar_Click")
        Dim Marzo = Filas(F.Grid, "ColPeriodo", "Marzo").Single()
        ' March's 1000 sale gives credit and net 1000 on top of February's 300, so 1300.
        Assert.That({Num(Marzo, "ColHaber"), Num(Marzo, "ColMovimientoNeto"), Num(Marzo, "ColSaldo")}, [Is].EqualTo({1000D, 1000D, 1300D}))
        F.Close()
    End Sub

    <Test>
    Public Sub LasRelacionesDeCuentasDelMesYPorFechas()
        Dim Mes As New frmRelCuentasCtb
        Mes.Show()
        Mes.CboEjercicioConsulta.Text = "2033"
        Mes.CboMesConsulta.Text = "03"
        Mes.TxtCuentaInicial.Text = "97"
        Mes.TxtCuentaFinal.Text = "97"
        Evento(Mes, "cmdRefrescar_Click")
        ' 9721 has only the 200 credit of 20 March in that month.
        Assert.That(Num(Filas(Mes.Grid, "ColCuentaCtb", "9721").First(), "ColSaldoAcreedor"), [Is].EqualTo(200D))
        Mes.Close()
        Dim Fechas = RelacionPorFechas(#3/6/2033#, #4/30/2033#)
        Dim Fila = Filas(Fechas.Grid, "ColCuentaCtb", "9721").Single()
        ' From 6 March 9721 opens at 0, since its first movement is on 20 March, and then takes
        ' 200 + 70.
        Assert.That({Num(Fila, "ColSaldoAnterior"), Num(Fila, "ColHaberDelMes"), Num(Fila, "ColSaldoAcreedor")}, [Is].EqualTo({0D, 270D, 270D}))
        ' 9701 reaches 300 + 1000 + 200 = 1500 by the end of April.
        Assert.That(Num(Filas(Fechas.Grid, "ColCuentaCtb", "9701").Single(), "ColSaldoDeudor"), [Is].EqualTo(1500D))
        Fechas.Close()
    End Sub

    'Printed without a refresh first, the month's relation keeps to the typed range and names its month.
    <Test>
    Public Sub LaRelacionDeCuentasDelMesSeImprimeSinRefrescar()
        Dim F As New frmRelCuentasCtb
        F.Show()
        F.CboEjercicioConsulta.Text = "2033"
        F.CboMesConsulta.Text = "04"
        F.TxtCuentaInicial.Text = "97"
        F.TxtCuentaFinal.Text = "97"
        Evento(F, "BtnReporte_Click")
        ' Every printed account starts with 97 and 9721 is among them.
        Assert.That(Impreso().Rows.Cast(Of DataRow).Select(Function(r) Trim(r("id_cuentaCtb"))), Has.Member("9721").And.All.StartsWith("97"))
        Assert.That(Formula("Periodo"), [Is].EqualTo("ABRIL Del 2033"))
        F.Close()
    End Sub

    'The relation of accounts by dates of the accounts under 97.
    Private Shared Function RelacionPorFechas(ByVal Ini As Date, ByVal Fin As Date) As frmRelCuentasCtbFechas
        Dim F As New frmRelCuentasCtbFechas
        F.Show()
        F.dpFechaIni.Value = Ini
        F.dpFechaFin.Value = Fin
        F.TxtCuentaInicial.Text = "97"
        F.TxtCuentaFinal.Text = "97"
        Evento(F, "cmdRefrescar_Click")
        Return F
    End Function

    <Test>
    Public Sub LaRelacionDeCuentasPorFechasImprimeLoQueMuestra()
        Dim F = RelacionPorFechas(#4/1/2033#, #4/30/2033#)
        Evento(F, "BtnReporte_Click")
        ' The printed rows match the grid rows one for one.
        Assert.That(Impreso().Rows.Count, [Is].EqualTo(F.Grid.Rows.Count))
        Assert.That(Impreso("9721").ItemArray, [Is].EqualTo({"9721", "PROVEEDORES", "200.00", "0.00", "70.00", "70.00", "0.00", "270.00"}))
        ' The printed period uses day/month/year dates.
        Assert.That(Formula("Periodo"), [Is].EqualTo("Del 01/04/2033 al 30/04/2033"))
        F.Close()
    End Sub

    <Test>
    Public Sub ElReporteDeUnaPolizaLlevaSusRenglones()
        Dim Ver As New frmVerPoliza
        Ver.Txt_Poliza.Text = "R97-04"
        Ver.Show()
        Evento(Ver, "BtnReporte_Click")
        ' The April entry's three lines in line order, with debits 50 and 20 against a 70 credit.
        Assert.That(Impreso().Rows.Cast(Of DataRow).Select(Function(r) r("id_cuentaCtb") & " " & r("Debe") & " " & r("Haber")).ToList(),
                    [Is].EqualTo({"6102.97.01 50.00 0.00", "6101.02.97 20.00 0.00", "9721 0.00 70.00"}))
        Ver.Close()
    End Sub

    <Test>
    Public Sub LasPolizasPendientesSeListan()
        ' Inserted directly and never posted: a header with 10 debit and 0 credit, so its
        ' difference is 10.
        Sql("Insert Into PolizasCaptura (id_empresa, id_sucursal, fecha, serie, numero, poliza, periodo, concepto, usuario, estatus, debe, haber) " &
                "Values ('01', '001', '2033-03-15', 'R97', 99, 'R97-99', '203303', 'PENDIENTE R97', 'ADMIN', 'AGREGAR', 10, 0)")
        Dim F As New frmRepPolPend
        F.Show()
        F.CboUsuarioConsulta.Text = "TODAS"
        F.dpFechaIni.Value = #3/1/2033#
        F.dpFechaFin.Value = #3/31/2033#
        Evento(F, "cmdRefrescar_Click")
        Assert.That(Num(Filas(F.Grid, "ColPoliza", "R97-99").Single(), "ColDescuadre"), [Is].EqualTo(10D))
        F.Close()
    End Sub

    <Test>
    Public Sub LosGastosFinancierosTraenLaPolizaCompleta()
        Dim F As New frmReporteGtosFinancieros
        F.Show()
        F.CboEjercicio.Text = "2033"
        F.CboMesInicio.SelectedItem = "04"
        F.CboMesFin.SelectedItem = "04"
        Evento(F, "cmdConsultar_Click")
        ' Every line of the April entry is listed, not only the 6101.02.97 interest line.
        Assert.That(Filas(F.Grid, "ColPoliza", "R97-4").Select(Function(r) r.Cells("ColCuenta").Value).ToList(), [Is].EqualTo({"6102.97.01", "6101.02.97", "9721"}))
        ' The 6101 total is the 20 of interest.
        Assert.That(Num(Filas(F.Grid, "ColProveedor", "TOTAL 6101:").Single(), "ColDebe"), [Is].EqualTo(20D))
        F.Close()
    End Sub

    <Test>
    Public Sub LasAnaliticasPorSucursalAgrupanElGasto()
        Dim F As New frmAnaliticasSucursal
        F.Show()
        F.cboEmpresa.Text = "01"
        F.nudEjercicio.Value = 2033
        F.cboMes.SelectedIndex = 3
        Evento(F, "btnBuscar_Click")
        ' The summary account 6102.97 shows 50 for April, from its subaccount 6102.97.01.
        Dim Concepto = Filas(F.dgvAnaliticas, "colCuenta", "6102.97").Single()
        Assert.That(Concepto.Cells("colDetalle").Value, [Is].EqualTo("GASTOS DE VENTA R97"))
        Assert.That(Num(Concepto, "colMes4"), [Is].EqualTo(50D))
        F.Close()
    End Sub

    <Test>
    Public Sub LaRelacionAnaliticaDaElSaldoDelTercero()
        ' A third party tied to 9701.01 under CLIENTES; at March its balance is 300 + 1000 + 200 =
        ' 1500.
        Sql("Delete From bal.TercerosCuentas Where id_cuentactb = '9701.01'")
        Sql("Delete From bal.Terceros Where nombre = 'CLIENTE R97'")
        Sql("Insert Into bal.Terceros (id_empresa, nombre) Values ('01', 'CLIENTE R97')")
        Sql("Insert Into bal.TercerosCuentas (id_tercero, rubro, id_cuentactb) Select id_tercero, 'CLIENTES', '9701.01' From bal.Terceros Where nombre = 'CLIENTE R97'")
        Dim F As New FrmRelAnaliticas
        F.Show()
        F.CboRubro.SelectedItem = "CLIENTES"
        Elige(F.CboEjercicio, 2033)
        F.CboMes.SelectedItem = 3
        Evento(F, "cmdGenerar_Click")
        Assert.That(Num(Filas(F.Grid, "ColTercero", "CLIENTE R97").Single(), "ColSaldoSistema"), [Is].EqualTo(1500D))
        F.Close()
    End Sub

    <Test>
    Public Sub LaCompulsaDeAlmacenSeñalaLoQueNoEstaEnLaPoliza()
        Sql("Delete From MovtosInventDet Where id_empresa = '01' And movimiento In (970001, 970002)")
        Sql("Delete From MovtosInvent Where id_empresa = '01' And movimiento In (970001, 970002)")
        Sql("Delete From AfContable_Almacen Where id_empresa = '01' And articulo = '9797'")
        Sql("Delete From alm.Articulos Where articulo = '9797'")
        Sql("Insert Into alm.Articulos (articulo, nombre) Values ('9797', 'TORNILLO R97')")
        Sql("Insert Into AfContable_Almacen (id_empresa, articulo, ctactb_almacen) Values ('01', '9797', '9701.01')")
        ' Entry 970001 is tied to R97-05 (the 50 posted in May); exit 970002 has no entry.
        Sql("Insert Into MovtosInvent (id_empresa, id_sucursal, movimiento, tipo, folio, fecha, poliza) Values ('01', '001', 970001, 'ENTRADA', 1, '2033-05-10', 'R97-05'), ('01', '001', 970002, 'SALIDA', 2, '2033-05-11', '')")
        ' 10 units at 5 make the 50 in R97-05, so no difference; 1 unit at 7 on the unposted exit
        ' gives a credit difference of 7.
        Sql("Insert Into MovtosInventDet (id_empresa, movimiento, renglon, articulo, cantidad, costo) Values ('01', 970001, 1, '9797', 10, 5), ('01', 970002, 1, '9797', 1, 7)")
        Dim F As New frmCompulsaAlmDiarioDet
        F.Show()
        F.DpFechaIni.Value = #5/1/2033#
        F.DpFechaFin.Value = #5/31/2033#
        F.txtArticulo.Text = "9797"
        ' Leaving the article box loads its name.
        Evento(F, "TxtCliente_LostFocus")
        Assert.That(F.txtNombreArticulo.Text, [Is].EqualTo("TORNILLO R97"))
        F.SSTab.SelectedIndex = F.SSTab.TabPages.IndexOfKey("TabDet")
        Evento(F, "CmdRefrescar_Click")
        Dim Movimientos = F.Grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).ToList()
        Assert.That(Movimientos.Select(Function(r) r.Cells("ColMovimiento").Value & "").ToList(), [Is].EqualTo({"970001", "970002"}))
        Assert.That(Movimientos.Select(Function(r) CDec(r.Cells("ColDif_Debe").Value)).ToList(), [Is].EqualTo({0D, 0D}))
        Assert.That(Movimientos.Select(Function(r) CDec(r.Cells("ColDif_Haber").Value)).ToList(), [Is].EqualTo({0D, 7D}))
        F.SSTab.SelectedIndex = F.SSTab.TabPages.IndexOfKey("TabGral")
        Evento(F, "CmdRefrescar_Click")
        ' The general tab shows series R97's 50 debit for May.
        Assert.That(Filas(F.GridGral, "ColgSerie", "R97").Select(Function(r) Num(r, "ColgDebeConta")).Single(), [Is].EqualTo(50D))
        F.Close()
    End Sub

End Class
