' Tests of the screens that turn a day's sales, customer-statement and inventory movements into
' captured accounting entries. A one-time setup builds the accounts, an article, its account
' assignment and the posting rules, and deletes earlier test movements. Each test inserts a
' movement through Movimiento, then has Genera open the screen, set the dates, refresh and save.
' The entry number is read back from the movement's table and its lines or totals are checked in
' PolizasCaptura and PolizasCapturaDet. Each test uses its own movement number and day so rows
' from other tests never show in its list.
Imports elraVia

'Entries generated from sales, customer and warehouse movements: each screen lists a day's
'movements with the accounts of their assignments and generates a balanced captured entry.
<TestFixture>
Public Class PolizasMovimientosTests
    Inherits PolizasBase

    <OneTimeSetUp>
    Public Sub Catalogos()
        Preparar()
        ' Arguments come in pairs of account code and name.
        Cuentas("9915", "CLIENTES", "9925", "IVA", "9941", "VENTAS", "9942", "CANCELACIONES", "9943", "DEVOLUCIONES", "9944", "REFACTURACION",
                "9945", "DESCUENTOS", "9921", "ALMACEN", "9922", "TRASPASO ORIGEN", "9923", "TRASPASO DESTINO", "9931", "REMISIONES", "9951", "COSTO",
                "9952", "GARANTIAS", "9953", "ACONDICIONAMIENTO")
        Sql("Delete From alm.Articulos Where articulo = 'P9A1'")
        ' Article P9A1 carries division, department and family P9, the same keys as the assignment
        ' row below.
        Sql("Insert Into alm.Articulos (articulo, nombre, division, depto, familia) Values ('P9A1', 'ARTICULO PRUEBA', 'P9', 'P9', 'P9')")
        Sql("Delete From AfContable_Almacen Where id_empresa = '01' And division = 'P9'")
        ' Assignment row: ctactb_almacen is 9921, ctactb_ventas 9941 and ctactb_almremision 9931.
        ' These are the accounts the sale and warehouse-entry tests expect.
        Sql("Insert Into AfContable_Almacen (id_empresa, division, depto, familia, articulo, ctactb_almacen, ctactb_ventas, ctactb_canc, ctactb_devo, " &
            "ctactb_devorefact, ctactb_transferori, ctactb_transferdes, ctactb_gtianoreem, ctactb_costos, ctactb_almremision, ctactb_vor) " &
            "Values ('01', 'P9', 'P9', 'P9', '', '9921', '9941', '9942', '9943', '9944', '9922', '9923', '9952', '9951', '9931', '9953')")
        For Each Linea As String In {"VENTAS TOTAL 9915 DEBE", "VENTAS IVA 9925 HABER", "DEVOLUCIONES TOTAL 9915 HABER", "DEVOLUCIONES IVA 9925 DEBE",
                                      "REFACTURACION TOTAL 9915 HABER", "REFACTURACION IVA 9925 DEBE", "NCR IMPORTE 9945 DEBE", "NCR IVA 9925 DEBE",
                                      "NCR TOTAL 9915 HABER", "CANCELACIONES IMPORTE 9942 DEBE", "CANCELACIONES IVA 9925 DEBE", "CANCELACIONES TOTAL 9915 HABER"}
            ' Each line is movement, amount kind, account and side, e.g. "VENTAS IVA 9925 HABER"
            ' posts the sale's IVA to the credit of 9925.
            Dim P() As String = Linea.Split(" "c)
            ' Delete-then-insert keeps one rule per movement and amount kind across runs.
            Sql("Delete From AfContable Where id_empresa = '01' And afcontable = @A And tipo = @T", "@A", P(0), "@T", P(1))
            ' TOTAL rules get order 1 and the rest order 2.
            Sql("Insert Into AfContable (id_empresa, afcontable, tipo, orden, cuenta, debeohaber) Values ('01', @A, @T, @O, @C, @D)",
                "@A", P(0), "@T", P(1), "@O", If(P(1) = "TOTAL", "1", "2"), "@C", P(2), "@D", P(3))
        Next
        For Each Tabla As String In {"Facturas", "FacturasDet", "Cli_EdoCta", "MovtosInvent", "MovtosInventDet"}
            ' Movement numbers are fixed, so rows at or above 990000 left by earlier runs are
            ' removed before inserts reuse them.
            Sql("Delete From " & Tabla & " Where id_empresa = '01' And movimiento >= 990000")
        Next
    End Sub

    <SetUp>
    Public Sub Iniciar()
        Preparar()
    End Sub

    'A movement of the origin (F sales document, C customer statement, M inventory) on Dia.
    Private Sub Movimiento(ByVal Origen As String, ByVal Numero As Integer, ByVal Tipo As String, ByVal Cancelado As Boolean, ByVal Dia As Date)
        ' Cancelled movements are stored as CANCELADO. Those tests then read polizacanc instead of
        ' poliza.
        Dim Estatus As String = If(Cancelado, "CANCELADO", "ACTUALIZAD")
        Select Case Origen
            Case "F"
                ' Sale of 200 plus IVA 32, total 232. Its single detail line is 2 units of P9A1 at
                ' cost 120.
                Sql("Insert Into Facturas (id_empresa, id_sucursal, movimiento, cvetipodocto, folio, fecha, id_cliente, importe, iva, total, estatus) " &
                    "Values ('01', '001', @N, @T, @N, @F, 'C1', 200, 32, 232, @E)", "@N", Numero, "@T", Tipo, "@F", Dia, "@E", Estatus)
                Sql("Insert Into FacturasDet (id_empresa, id_sucursal, movimiento, renglon, articulo, cantidad, importe, costo) Values ('01', '001', @N, 1, 'P9A1', 2, 200, 120)", "@N", Numero)
            Case "C"
                Sql("Insert Into Cli_EdoCta (id_empresa, id_sucursal, movimiento, cvetipodocto, numero, fecha, nombre, importe, iva, total, sestatus) " &
                    "Values ('01', '001', @N, @T, @N, @F, 'CLIENTE PRUEBA', 100, 16, 116, @E)", "@N", Numero, "@T", Tipo, "@F", Dia, "@E", Estatus)
            Case Else
                Sql("Insert Into MovtosInvent (id_empresa, id_sucursal, movimiento, tipo, folio, fecha, estatus) Values ('01', '001', @N, @T, @N, @F, @E)",
                    "@N", Numero, "@T", Tipo, "@F", Dia, "@E", Estatus)
                ' 3 units at cost 12.5 give 37.50 per inventory movement.
                Sql("Insert Into MovtosInventDet (id_empresa, movimiento, renglon, articulo, cantidad, costo) Values ('01', @N, 1, 'P9A1', 3, 12.5)", "@N", Numero)
        End Select
    End Sub

    'Opens the screen from the menu, lists the day's movements and generates the entry.
    Private Function Genera(ByVal Pantalla As String, ByVal Dia As Date) As Form
        lF_oFormulario(Pantalla)
        Application.DoEvents()
        ' The child is matched by type name, not by the form's Name.
        Dim Forma As Form = Principal.MdiChildren.First(Function(f) f.GetType().Name = Pantalla)
        ' All three pickers get the same day, so the range covers only that day and the entry is
        ' dated on it.
        For Each Fecha As String In {"DpFechaIni", "DpFechaFin", "dpFechaPoliza"}
            C(Of DateTimePicker)(Forma, Fecha).Value = Dia
        Next
        ' The list is refreshed before saving, because saving works on what was listed.
        C(Of Button)(Forma, "cmdRefrescar").PerformClick()
        Application.DoEvents()
        C(Of Button)(Forma, "Cmd_GrabarPoliza").PerformClick()
        Application.DoEvents()
        Return Forma
    End Function

    Private Function Lineas(ByVal Poliza As Object) As String()
        ' Each line becomes "account debit credit" with two decimals, in line order, so expected
        ' lines compare as exact strings.
        Return TraeTabla("Select id_cuentactb, debe, haber From PolizasCapturaDet Where poliza = @P Order By renglon", "@P", Poliza).Rows.Cast(Of DataRow) _
            .Select(Function(r) CStr(r(0) & " " & Format(r(1), "0.00") & " " & Format(r(2), "0.00"))).ToArray()
    End Function

    <Test>
    Public Sub LasVentasDelDiaGeneranUnaPolizaCuadradaConLasCuentasDeSusAfectaciones()
        Movimiento("F", 990001, "FACTURA", False, #1/5/2032#)
        Genera("FrmPolizaCliVentas", #1/5/2032#).Close()
        Dim Poliza As Object = Valor("Select poliza From Facturas Where id_empresa = '01' And movimiento = 990001")
        ' 232 to the debit of 9915 (VENTAS TOTAL), 32 to the credit of 9925 (VENTAS IVA) and 200
        ' to the credit of 9941 (the article's sales account). 200 + 32 = 232, so the entry
        ' balances.
        Assert.That(Lineas(Poliza), [Is].EqualTo({"9915 232.00 0.00", "9925 0.00 32.00", "9941 0.00 200.00"}))
        Assert.That(Valor("Select estatus From PolizasCaptura Where poliza = @P And serie = 'CVT'", "@P", Poliza), [Is].EqualTo("AGREGAR"))
        ' The detail row gets the same entry number as its header.
        Assert.That(Valor("Select poliza From FacturasDet Where id_empresa = '01' And movimiento = 990001"), [Is].EqualTo(Poliza))
    End Sub

    'A sale whose article account is not in the catalog (NO EXISTE) generates no entry.
    <Test>
    Public Sub UnaVentaConUnaCuentaQueNoExisteNoGeneraPoliza()
        Sql("Delete From CuentasCtb Where id_empresa = '01' And id_cuentactb = '9941'")
        Movimiento("F", 990003, "FACTURA", False, #1/7/2032#)
        Genera("FrmPolizaCliVentas", #1/7/2032#).Close()
        ' The account is restored right after generating, so later tests still find 9941.
        Cuentas("9941", "VENTAS")
        Assert.That(Hubo("cuentas No Existentes"), [Is].True)
        ' Appending "" turns a missing or null entry number into an empty string.
        Assert.That(Valor("Select poliza From Facturas Where id_empresa = '01' And movimiento = 990003") & "", [Is].Empty)
    End Sub

    <Test>
    Public Sub LasEntradasDeAlmacenGeneranUnaPolizaCuadradaConLasCuentasDelArticulo()
        Movimiento("M", 990002, "ENTRADA", False, #1/6/2032#)
        Genera("FrmPolizasAlmEntradas", #1/6/2032#).Close()
        Dim Poliza As Object = Valor("Select poliza From MovtosInvent Where id_empresa = '01' And movimiento = 990002")
        ' 3 × 12.5 = 37.50 is debited to the warehouse account 9921 and credited to 9931.
        Assert.That(Lineas(Poliza), [Is].EqualTo({"9921 37.50 0.00", "9931 0.00 37.50"}))
        Assert.That(Valor("Select debe - haber From PolizasCaptura Where poliza = @P And estatus = 'AGREGAR'", "@P", Poliza), [Is].EqualTo(0D))
    End Sub

    <Test>
    Public Sub UnPeriodoSinMovimientosNoGeneraPoliza()
        Dim Antes As Object = Valor("Select count(*) From PolizasCaptura Where serie = 'DAE'")
        Dim Forma As Form = Genera("FrmPolizasAlmEntradas", #2/28/2032#)
        ' With nothing listed, the save button stays disabled.
        Assert.That(C(Of Button)(Forma, "Cmd_GrabarPoliza").Enabled, [Is].False)
        Forma.Close()
        Dim Vacio As New DataTable
        For Each Columna As String In {"Movimiento", "Cuenta", "Agrupar", "Tipo", "Debe", "Haber"}
            Vacio.Columns.Add(Columna)
        Next
        ' The stored procedure is called directly with an empty table that has the listing's
        ' columns. It must return "1" in its second element and add no DAE entry.
        Dim Res() As String = SP_Genera_PolizaxMovto(Vacio, "01", "", #2/28/2032#, "", "MOVTOSINVENTDET", 1)
        Assert.That(Res(1), [Is].EqualTo("1"))
        Assert.That(Valor("Select count(*) From PolizasCaptura Where serie = 'DAE'"), [Is].EqualTo(Antes))
    End Sub

    <TestCase("FrmPolizaCliDevo", "F", "DEVOLUCION", False, 1)>
    <TestCase("FrmPolizaCliDevoCanc", "F", "DEVOLUCION", True, 2)>
    <TestCase("FrmPolizaCliRefact", "F", "REFACTURA", False, 3)>
    <TestCase("FrmPolizaCliNCR", "C", "NCR", False, 4)>
    <TestCase("FrmPolizaCliCANC", "C", "CANCELACION", False, 5)>
    <TestCase("FrmPolizasAlmVentas", "M", "SALIDA", False, 6)>
    <TestCase("FrmPolizasAlmDevos", "M", "DEVOLUCION", False, 7)>
    <TestCase("FrmPolizasAlmCancDevos", "M", "DEVOLUCION", True, 8)>
    <TestCase("FrmPolizasAlmCancelaciones", "M", "CANCELACION", False, 9)>
    <TestCase("FrmPolizasAlmTraspasos", "M", "TRANSFERENCIA", False, 10)>
    <TestCase("FrmPolizasAlmAcond", "M", "ACONDICIONAMIENTO", False, 11)>
    <TestCase("FrmPolizasAlmGarantiasRe", "M", "GARANTIA", False, 12)>
    <TestCase("FrmPolizasAlmGarantiasNoRe", "M", "GARANTIA", False, 13)>
    <TestCase("FrmPolizasAlmCANCGarantiasNoRe", "M", "CANCGARANTIA", False, 14)>
    <TestCase("FrmPolizasDevPro", "M", "DEVPRO", False, 15)>
    Public Sub LaPantallaGeneraLaPolizaDeSusMovimientos(ByVal Pantalla As String, ByVal Origen As String, ByVal Tipo As String, ByVal Cancelado As Boolean, ByVal n As Integer)
        ' Day March 1 + n and movement 990100 + n keep each case apart from the others.
        Dim Dia As Date = #3/1/2032#.AddDays(n)
        Movimiento(Origen, 990100 + n, Tipo, Cancelado, Dia)
        Genera(Pantalla, Dia).Close()
        Dim Tabla As String = If(Origen = "F", "Facturas", If(Origen = "C", "Cli_EdoCta", "MovtosInvent"))
        Dim Poliza As Object = Valor("Select " & If(Cancelado, "polizacanc", "poliza") & " From " & Tabla & " Where id_empresa = '01' And movimiento = @N", "@N", 990100 + n)
        Assert.That(Poliza & "", [Is].Not.Empty)
        ' Debe must equal haber and be above zero, so an empty or unbalanced entry fails.
        Assert.That(Valor("Select estatus From PolizasCaptura Where poliza = @P And debe = haber And debe > 0", "@P", Poliza), [Is].EqualTo("AGREGAR"))
    End Sub

    'A movement without a folio (NULL) is listed and generated like any other.
    <TestCase("FrmPolizaCliDevo", "F", "DEVOLUCION", 1)>
    <TestCase("FrmPolizasAlmAcond", "M", "ACONDICIONAMIENTO", 2)>
    Public Sub UnMovimientoSinFolioTambienGeneraSuPoliza(ByVal Pantalla As String, ByVal Origen As String, ByVal Tipo As String, ByVal n As Integer)
        Dim Dia As Date = #4/1/2032#.AddDays(n)
        Dim Tabla As String = If(Origen = "F", "Facturas", "MovtosInvent")
        Movimiento(Origen, 990200 + n, Tipo, False, Dia)
        ' The folio is nulled after insertion, since Movimiento always writes one.
        Sql("Update " & Tabla & " Set folio = Null Where id_empresa = '01' And movimiento = @N", "@N", 990200 + n)
        Genera(Pantalla, Dia).Close()
        ' No message naming RellenaGrid may appear while the null folio is listed.
        Assert.That(Hubo("RellenaGrid"), [Is].False)
        Dim Poliza As Object = Valor("Select poliza From " & Tabla & " Where id_empresa = '01' And movimiento = @N", "@N", 990200 + n)
        Assert.That(Poliza & "", [Is].Not.Empty)
        Assert.That(Valor("Select estatus From PolizasCaptura Where poliza = @P And debe = haber And debe > 0", "@P", Poliza), [Is].EqualTo("AGREGAR"))
    End Sub

End Class
