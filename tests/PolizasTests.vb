Imports System.Reflection
Imports elraVia

'What the journal-entry tests share: the session and the database rows they put in.
Public MustInherit Class PolizasBase

    Protected Shared Sub Preparar()
        ' es-MX formats decimals with a point and thousands with a comma, so values written and
        ' read as text in these tests look like "1,200.00".
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Dialogos.Iniciar()
        ' The login is done only while Glb_Usuario is still empty, so every later test in the run
        ' reuses the same session.
        If Glb_Usuario = "" Then
            Entrar()
        End If
        ' The dialog answer is set to Yes after any login, so questions the program asks during a
        ' test get a Yes.
        Dialogos.Respuesta = MsgBoxResult.Yes
    End Sub

    'Accounts (code, name) of company 01, postable except 9911, the parent of 991101.
    Protected Shared Sub Cuentas(ByVal ParamArray Pares() As String)
        ' Pares holds (code, name) pairs, so i takes 0, 2, 4 for six items; an odd item left at
        ' the end is ignored. Deleting each code first lets the rows be inserted again on every
        ' run.
        For i As Integer = 0 To Pares.Length - 2 Step 2
            Sql("Delete From CuentasCtb Where id_empresa = '01' And id_cuentactb = @C", "@C", Pares(i))
            ' The major account is the first four characters and the level is 2 only for codes
            ' longer than four: "991101" gives mayor "9911", nivel 2, while "9941" gives nivel 1.
            Sql("Insert Into CuentasCtb (id_empresa, id_cuentactb, id_mayor, nombre, nivel, naturaleza, afectable) Values ('01', @C, @M, @N, @Nivel, 'DEUDORA', @A)",
                "@C", Pares(i), "@M", Left(Pares(i), 4), "@N", Pares(i + 1), "@Nivel", If(Len(Pares(i)) > 4, 2, 1), "@A", If(Pares(i) = "9911", "NO", "SI"))
        Next
    End Sub

    ''' <summary>
    ''' Clears every entry of series Clave from the detail and header tables, details before their
    ''' headers, then recreates the series ACTIVO with folio 0. Its 2030 to 2035 validity covers the
    ''' 2031 dates used by the tests.
    ''' </summary>
    Protected Shared Sub Serie(ByVal Clave As String, Optional ByVal Modulo As String = "", Optional ByVal Concepto As String = "")
        For Each Tabla As String In {"PolizasCapturaDet", "PolizasCaptura", "PolizasDet", "Polizas"}
            Sql("Delete From " & Tabla & " Where id_empresa = '01' And serie = @S", "@S", Clave)
        Next
        Sql("Delete From Series Where id_empresa = '01' And serie = @S", "@S", Clave)
        ' Because the folio starts at 0, the first entry in the series gets number 1 and the next
        ' one 2, as the tests expect.
        Sql("Insert Into Series (id_empresa, serie, nombre, estatus, folio, fechainicio, fechafin, modulo, concepto) Values ('01', @S, @S, 'ACTIVO', 0, @I, @F, @M, @C)",
            "@S", Clave, "@I", #1/1/2030#, "@F", #12/31/2035#, "@M", Modulo, "@C", Concepto)
    End Sub

    'A captured entry of series PTA with its lines (account, debit, credit), written through the program.
    Protected Shared Function PolizaCapturada(ByVal Fecha As Date, ByVal ParamArray Lineas() As Object) As String
        ' The header goes in through the program's capture routine and its key comes back in
        ' Res(0). Only the detail rows are inserted directly.
        Dim Res() As String = CONTA_Insertar_Poliza_Captura({"01", "", Format(Fecha, "yyyy/MM/dd"), "PTA", "PRUEBA", "", "0", "0", "", "", "", ""})
        ' Lineas comes in triples (account, debit, credit), so renglon is i \ 3 + 1: i = 0 gives 1
        ' and i = 3 gives 2. With no lines the loop never runs and only the header exists.
        For i As Integer = 0 To Lineas.Length - 3 Step 3
            Sql("Insert Into PolizasCapturaDet (id_empresa, id_sucursal, fecha, serie, poliza, renglon, id_cuentactb, debe, haber) Values ('01', '001', @F, 'PTA', @P, @R, @C, @D, @H)",
                "@F", Fecha, "@P", Res(0), "@R", i \ 3 + 1, "@C", Lineas(i), "@D", Lineas(i + 1), "@H", Lineas(i + 2))
        Next
        Return Res(0)
    End Function

End Class

'Journal entries: capture with its lines, posting (balances), refusal of an unbalanced entry, copy,
'un-posting and import from a workbook.
<TestFixture>
Public Class PolizasTests
    Inherits PolizasBase

    ''' <summary>
    ''' Each test starts with accounts 9911, 991101 and 9941, no 2031 balances for any account
    ''' starting with 99, and an empty PTA series.
    ''' </summary>
    <SetUp>
    Public Sub Iniciar()
        Preparar()
        Cuentas("9911", "CAJA", "991101", "CAJA GENERAL", "9941", "VENTAS PRUEBA")
        Sql("Delete From CtbSaldos Where id_empresa = '01' And id_cuentactb Like '99%'")
        Serie("PTA")
    End Sub

    ''' <summary>
    ''' Mes is joined into the column name ("mar" reads saldo_mar) for fiscal year 2031 and branch
    ''' 001. When Valor returns Nothing because there is no balance row, the result is 0.
    ''' </summary>
    Private Function Saldo(ByVal Cuenta As String, ByVal Mes As String) As Decimal
        Return CDec(If(Valor("Select saldo_" & Mes & " From CtbSaldos Where id_empresa = '01' And id_sucursal = '001' And id_cuentactb = @C And ejercicio = 2031", "@C", Cuenta), 0D))
    End Function

    <Test>
    Public Sub SeCapturaConDosRenglonesSeActualizaYSeConsulta()
        Dim Poliza As New frmCtbPoliza
        Poliza.TxtAccion.Text = "ALTA"
        Poliza.Show()
        Poliza.CmbSerie.Text = "PTA"
        Poliza.DpFecha.Value = #3/10/2031#
        Poliza.TxtConcepto.Text = "PRUEBA DE CAPTURA"
        Evento(Poliza, "CmdAceptar_Click")
        Dim Clave As String = Poliza.TxtPoliza.Text
        ' The series is empty with folio 0, so this first entry on 10 March 2031 gets number 1 in
        ' the key built by FormaPoliza.
        Assert.That(Clave, [Is].EqualTo(FormaPoliza("01", "", "20310310", "PTA", "1", Nothing)))
        ' Two lines through the line form: 150 debit to 991101 and 150 credit to 9941, so the
        ' entry balances.
        For Each Linea In {({"991101", "150", "0"}), ({"9941", "0", "150"})}
            Dim Det As New frmCtbPolizaDet
            Det.TxtAccion.Text = "ALTA" : Det.TxtPoliza.Text = Clave : Det.TxtEmpresa.Text = "01" : Det.TxtSerie.Text = "PTA"
            Det.TxtFolioPoliza.Text = "000001" : Det.DpFecha.Value = #3/10/2031#
            Det.Show()
            Det.TxtCuentaContable.Text = Linea(0) : Det.CboSucursal.Text = "001" : Det.TxtDebe.Text = Linea(1) : Det.txtHaber.Text = Linea(2)
            Det.TxtConcepto.Text = "ASIENTO"
            Evento(Det, "CmdAceptar_Click")
            Det.Close()
        Next
        'A line without sublibro, modified, keeps no sublibro.
        Dim Cambio As New frmCtbPolizaDet
        Cambio.TxtAccion.Text = "MODIFICA" : Cambio.TxtPoliza.Text = Clave : Cambio.TxtEmpresa.Text = "01" : Cambio.TxtSerie.Text = "PTA"
        Cambio.TxtFolioPoliza.Text = "000001" : Cambio.TxtRenglon.Text = "1" : Cambio.DpFecha.Value = #3/10/2031#
        Cambio.Show()
        Cambio.TxtConcepto.Text = "ASIENTO CORREGIDO"
        Evento(Cambio, "CmdAceptar_Click")
        Cambio.Close()
        Assert.That(Valor("Select concepto From PolizasCapturaDet Where poliza = @P And renglon = 1", "@P", Clave), [Is].EqualTo("ASIENTO CORREGIDO"))
        Assert.That(Valor("Select tiposublibro From PolizasCapturaDet Where poliza = @P And renglon = 1", "@P", Clave), [Is].EqualTo(""))
        Poliza.Close()
        ' Closing the form leaves the header captured (AGREGAR), not posted.
        Assert.That(Valor("Select estatus From PolizasCaptura Where poliza = @P", "@P", Clave), [Is].EqualTo("AGREGAR"))

        Dim Pendientes As New frmPolizasPendientes
        Pendientes.Show()
        ' Appending "" turns an empty cell into "", so the comparison with the key never meets
        ' Nothing.
        Dim Fila As DataGridViewRow = Pendientes.Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("ColPoliza").Value & "" = Clave)
        Pendientes.Grid.CurrentCell = Fila.Cells("ColPoliza")
        Evento(Pendientes, "BtnActualiza1Poliza")
        Pendientes.Close()
        ' Posting moves the entry: it appears in Polizas and its row is gone from PolizasCaptura.
        Assert.That(Valor("Select estatus From Polizas Where poliza = @P", "@P", Clave), [Is].EqualTo("ACTUALIZADA"))
        Assert.That(Valor("Select count(*) From PolizasCaptura Where poliza = @P", "@P", Clave), [Is].EqualTo(0))
        ' The 150 debit to 991101 also counts in its parent 9911 (March 150) and is still there in
        ' December. The 150 credit to 9941 shows as -150, and February, before the entry, stays at
        ' 0.
        Assert.That({Saldo("9911", "mar"), Saldo("991101", "dic"), Saldo("9941", "mar"), Saldo("9911", "feb")}, [Is].EqualTo({150D, 150D, -150D, 0D}))

        Dim Ver As New frmVerPoliza
        Ver.Txt_Poliza.Text = Clave
        Ver.Show()
        Assert.That(Ver.Grid.Rows.Count, [Is].EqualTo(3))
        Assert.That(Ver.Grid.Rows(0).Cells("ColCuenta").Value, [Is].EqualTo("991101"))
        Ver.Close()
    End Sub

    <Test>
    Public Sub UnaPolizaDescuadradaNoSeActualiza()
        ' 100 debit against 90 credit leaves 10 unbalanced, so posting is refused. Nothing reaches
        ' Polizas, a message mentions "descuadrada", and the March balance stays 0.
        Dim Clave As String = PolizaCapturada(#3/11/2031#, "991101", 100D, 0D, "9941", 0D, 90D)
        Assert.That(SP_ActualizaPoliza("01", Clave), [Is].False)
        Assert.That(Valor("Select count(*) From Polizas Where poliza = @P", "@P", Clave), [Is].EqualTo(0))
        Assert.That(Dialogos.Mensajes.Any(Function(m) m.Contains("descuadrada")), [Is].True)
        Assert.That(Saldo("991101", "mar"), [Is].EqualTo(0D))
    End Sub

    <Test>
    Public Sub SeCopiaYSeDesactualizaUnaPolizaActualizada()
        ' An 80/80 April entry that is posted before it is copied.
        Dim Clave As String = PolizaCapturada(#4/5/2031#, "991101", 80D, 0D, "9941", 0D, 80D)
        Assert.That(SP_ActualizaPoliza("01", Clave), [Is].True)
        Dim Copiar As New frmCtbCopiarPoliza
        Copiar.Show()
        ' Fills in the source entry (series, number 000001, date) and fires the date's LostFocus.
        ' It runs twice because the un-posting pass needs the same source loaded again.
        Dim Origen = Sub()
                         Copiar.CboSerie0.Text = "PTA" : Copiar.TxtNumero0.Text = "000001" : Copiar.DpFecha0.Value = #4/5/2031#
                         Evento(Copiar, "DpFecha0_LostFocus")
                     End Sub
        Origen()
        Copiar.ChkCopiar.Checked = True
        Copiar.txtConcepto1.Text = "COPIA DE PRUEBA"
        Copiar.DpFecha1.Value = #4/20/2031#
        Evento(Copiar, "CmdAceptar_Click")
        ' The copy dated 20 April takes the next number in PTA, 2, because the original used 1.
        Dim Copia As String = FormaPoliza("01", "", "20310420", "PTA", "2", Nothing)
        Assert.That(Valor("Select concepto From PolizasCaptura Where poliza = @P", "@P", Copia), [Is].EqualTo("COPIA DE PRUEBA"))
        Assert.That(Valor("Select count(*) From PolizasCapturaDet Where poliza = @P", "@P", Copia), [Is].EqualTo(2))

        ' Same form as the copy; un-posting is now checked as well.
        Copiar.ChkDesactualizar.Checked = True
        Origen()
        Evento(Copiar, "CmdAceptar_Click")
        Copiar.Close()
        ' Un-posting takes the entry out of Polizas, returns it to captured status and brings the
        ' April balance back to 0.
        Assert.That(Valor("Select count(*) From Polizas Where poliza = @P", "@P", Clave), [Is].EqualTo(0))
        Assert.That(Valor("Select estatus From PolizasCaptura Where poliza = @P", "@P", Clave), [Is].EqualTo("AGREGAR"))
        Assert.That(Saldo("991101", "abr"), [Is].EqualTo(0D))
    End Sub

    <Test>
    Public Sub LasPolizasActualizadasSeFiltranSeVenYSeReportan()
        ' Two balanced June entries in PTA, numbered 1 and 2.
        Dim Primera As String = PolizaCapturada(#6/7/2031#, "991101", 100D, 0D, "9941", 0D, 100D)
        Dim Segunda As String = PolizaCapturada(#6/9/2031#, "991101", 60D, 0D, "9941", 0D, 60D)
        ' And (not AndAlso) evaluates both calls, so the second entry is posted even when the
        ' first call returns False.
        Assert.That(SP_ActualizaPoliza("01", Primera) And SP_ActualizaPoliza("01", Segunda), [Is].True)
        Dim F = Abrir("frmPolizasActCTB")
        Evento(F, "CboSerie_GotFocus")
        C(Of ComboBox)(F, "CboSerie").Text = "PTA"
        C(Of DateTimePicker)(F, "dpFechaIni").Value = #6/1/2031#
        C(Of DateTimePicker)(F, "dpFechaFin").Value = #6/30/2031#
        Clic(F, "cmdRefrescar")
        Dim Grid = C(Of DataGridView)(F, "Grid")
        ' Two posted entries with two lines each give four lines in two entries.
        Assert.That(F.Text, [Does].Contain("( 4 ) Asientos Contables en : ( 2 )"))
        Assert.That(Grid.Rows(2).Cells("ColDebe").Value, [Is].EqualTo("100.00"))
        C(Of CheckBox)(F, "ChkResumen").Checked = True
        Clic(F, "cmdRefrescar")
        Assert.That(F.Text, [Does].Contain("Pólizas Actualizadas ( 2 )"))
        C(Of CheckBox)(F, "ChkResumen").Checked = False

        ' A starting number of 2 leaves only the second entry: its two lines and one more row with
        ' no entry key.
        C(Of TextBox)(F, "TxtNumeroInicial").Text = "2"
        Clic(F, "cmdRefrescar")
        Assert.That(Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("ColPoliza").Value & "").ToArray(), [Is].EqualTo({Segunda, Segunda, ""}))
        Grid.CurrentCell = Grid.Rows(0).Cells("ColImprimir")
        ' The double-click on the print cell of row 0 opens a viewer, and the newest open
        ' FrmReporte is taken as that one.
        Evento(F, "Grid_CellContentDoubleClick", New DataGridViewCellEventArgs(Grid.Columns("ColImprimir").Index, 0))
        Dim Visor = Application.OpenForms.OfType(Of FrmReporte)().Last()
        Assert.That(Visor.Text, [Does].Contain(sPoliza(Segunda)))
        Assert.That(Visor.Visor.ReportSource.DataSource.Rows(0)("Debe"), [Is].EqualTo("60.00"))
        Visor.Close()

        C(Of TextBox)(F, "TxtNumeroInicial").Text = ""
        ' With the number filter cleared, the report holds both entries, ordered by entry and then
        ' by line.
        Clic(F, "CmdReporte")
        Visor = Application.OpenForms.OfType(Of FrmReporte)().Last()
        Dim Datos As DataTable = Visor.Visor.ReportSource.DataSource
        Assert.That(Datos.Rows.Cast(Of DataRow).Select(Function(r) r("Poliza") & ":" & r("id_cuentaCtb")).ToArray(),
                    [Is].EqualTo({Primera & ":991101", Primera & ":9941", Segunda & ":991101", Segunda & ":9941"}))
        Assert.That(Visor.Visor.ReportSource.DataDefinition.FormulaFields("EstatusPoliza").Text, [Does].Contain("Actualizada"))
        Visor.Close()
        C(Of CheckBox)(F, "ChkResumen").Checked = True
        Clic(F, "CmdReporte")
        Assert.That(Application.OpenForms.OfType(Of FrmReporte)().Last().Visor.ReportSource.DataSource.Rows.Count, [Is].EqualTo(4))
        F.Close()
    End Sub

    <Test>
    Public Sub SeImportanLosAsientosDeUnLibroDeExcel()
        ' A header with no lines, so the only detail rows come from the workbook.
        Dim Clave As String = PolizaCapturada(#5/6/2031#)
        ' A GUID in "N" format (32 hex digits, no hyphens) keeps each run's workbook name unique
        ' in the temp folder.
        Dim Libro As String = IO.Path.Combine(IO.Path.GetTempPath(), "poliza_" & Guid.NewGuid().ToString("N") & ".xlsx")
        Using Paquete As New OfficeOpenXml.ExcelPackage(New IO.FileInfo(Libro))
            Dim Hoja = Paquete.Workbook.Worksheets.Add("Poliza")
            ' A header row and two balanced lines of 250 in nine columns; the sublibro cells are
            ' left empty.
            Dim Filas(,) As Object = {{"Cuenta", "Sucursal", "Nombre", "Debe", "Haber", "Concepto", "Referencia", "Sublibro", "Nombre"},
                                      {"991101", "001", "", 250, 0, "IMPORTADO", "R1", "", ""},
                                      {"9941", "001", "", 0, 250, "IMPORTADO", "R1", "", ""}}
            ' EPPlus cells are 1-based, so array index (0, 0) goes to cell (1, 1).
            For r As Integer = 0 To 2
                For c As Integer = 0 To 8
                    Hoja.Cells(r + 1, c + 1).Value = Filas(r, c)
                Next
            Next
            ' The workbook is saved and closed at the end of Using before the form reads the file.
            Paquete.Save()
        End Using
        Dim Poliza As New frmCtbPoliza
        Poliza.TxtAccion.Text = "MODIFICA" : Poliza.CmbEmpresa.Text = "01" : Poliza.TxtPoliza.Text = Clave
        Poliza.Show()
        ' The import method is not public, so it is found by reflection and called with the
        ' workbook path.
        Poliza.GetType().GetMethod("ImportExcellToDataGridView", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Poliza, {Libro})
        ' Two grid rows for the two data rows; the header row does not become a line.
        Assert.That(Poliza.Grid.Rows.Count, [Is].EqualTo(2))
        ' 250 debit against 250 credit leaves a difference of 0.
        Assert.That(CDec(Poliza.TxtDescuadre.Text), [Is].EqualTo(0D))
        Assert.That(CONTA_SP_ImportarPolizaCaptura("01", "", Glb_Usuario, Clave, Poliza.Grid), [Is].True)
        Poliza.Close()
        Assert.That(Valor("Select count(*) From PolizasCapturaDet Where poliza = @P And concepto = 'IMPORTADO'", "@P", Clave), [Is].EqualTo(2))
        ' The account name is filled in from the catalog: 991101 is "CAJA GENERAL" as inserted in
        ' SetUp.
        Assert.That(Valor("Select nomcuenta From PolizasCapturaDet Where poliza = @P And renglon = 1", "@P", Clave), [Is].EqualTo("CAJA GENERAL"))
        Assert.That(Valor("Select estatus From PolizasCaptura Where poliza = @P", "@P", Clave), [Is].EqualTo("AGREGAR"))
    End Sub

End Class
