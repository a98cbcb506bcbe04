Imports elraVia

'The utilities (menu group UTILERIAS) and the VAT refunds, opened from the menu and driven through
'their buttons; the results are checked in the database.
<TestFixture>
Public Class UtileriasTests

    ''' <summary>
    ''' SQL run before and after every test, deleting only rows marked by the test data: year 2031,
    ''' series UC, accounts starting with 9U or equal to 1106.9U, and suppliers 9901 and 9902.
    ''' Detail tables come before their parents, for example PolizasDet before Polizas and CtbSaldos
    ''' before CuentasCtb. The snapshot deletes find their rows through zz_snap_cierre_cab, so
    ''' cierre_cab stays last in the list; deleting it earlier would leave the other subqueries
    ''' matching nothing.
    ''' </summary>
    Private Shared ReadOnly Limpieza() As String = New String() {
        "Delete From Cierre_Procesos Where ejercicio = 2031", "Delete From PolizasCaptura Where serie = 'UC'", "Delete From Series Where serie = 'UC'",
        "Delete From PolizasDet Where id_cuentactb Like '9U%'", "Delete From Polizas Where serie = 'UC'", "Delete From CtbSaldos Where id_cuentactb Like '9U%'",
        "Delete From CuentasCtb Where id_cuentactb Like '9U%'", "Delete From DevolucionesIVA Where proveedor In ('9901', '9902')",
        "Delete From Proveedores Where proveedor = '9901'", "Delete From PolizasDet Where id_cuentactb = '1106.9U'",
        "Delete From CtbSaldos Where id_cuentactb = '1106.9U'", "Delete From CuentasCtb Where id_cuentactb = '1106.9U'"}.Concat(
        New String() {"ctbsaldos", "exist", "facturas", "facturasdet", "movtosinvent", "movtosinventdet", "cli_edocta", "cliaplicacion", "arttrans", "cierre_cab"}.Select(
        Function(t) "Delete From zz_snap_" & t & " Where id_snapshot In (Select id_snapshot From zz_snap_cierre_cab Where ejercicio = 2031)")).ToArray()

    <SetUp>
    Public Sub Iniciar()
        Sesion()
        ' Cleaning before the test as well means leftovers from a run that stopped before its
        ' teardown cannot clash with this test's inserts.
        Limpia(Limpieza)
    End Sub

    <TearDown>
    Public Sub Terminar()
        ' Open child forms are closed before their rows are deleted.
        CerrarHijos()
        Limpia(Limpieza)
    End Sub

    'The supervisor dialog, each time it shows, is answered by ADMIN (a supervisor).
    Private Shared Sub Autoriza(Sender As Object, e As EventArgs)
        Dim F As frmSupervisor = CType(Sender, frmSupervisor)
        ' VisibleChanged fires on hide as well as on show, so only the showing is answered.
        ' BeginInvoke posts the filling and the click to the message queue, so they run after this
        ' handler returns, once the dialog is up.
        If F.Visible Then F.BeginInvoke(New MethodInvoker(Sub()
                                                                F.txtUsuario.Text = "ADMIN"
                                                                F.txtPassword.Text = "admin"
                                                                F.CmdAceptar.PerformClick()
                                                            End Sub))
    End Sub

    'Captures an entry of series UC on the date through the program's capture; True when it was saved.
    Private Shared Function CapturaPoliza(Fecha As String) As Boolean
        ' The capture takes a 13-field array whose first four filled fields are company 01, the
        ' date, series UC and a description. Element 1 of the result equal to "0" counts as saved.
        Return CONTA_Insertar_Poliza_Captura({"01", "", Fecha, "UC", "PRUEBA DE CIERRE", "", "0", "0", "", "", "", "", ""})(1) = "0"
    End Function

    '##### Cierre de procesos #####

    <Test>
    Public Sub CerrarUnMesBloqueaLaCapturaYReabrirloLaPermite()
        ' Series UC must exist for CapturaPoliza to capture entries in it.
        ConsultaAparte("Insert Into Series (id_empresa, serie, nombre) Values ('01', 'UC', 'PRUEBA CIERRE')")
        Dim Supervisor As frmSupervisor = Global.elraVia.My.MyProject.Forms.frmSupervisor
        ' The handler goes on the form's default instance, the one the closing screen raises when
        ' it asks for supervisor approval.
        AddHandler Supervisor.VisibleChanged, AddressOf Autoriza
        Try
            ' A new CONTABILIDAD process record is created for all branches in year 2031; March
            ' must start as ABIERTO.
            Dim F = Abrir("FrmCierreProcesos")
            Clic(F, "cmdNuevo")
            C(Of ComboBox)(F, "CboModulo").Text = "CONTABILIDAD"
            C(Of ComboBox)(F, "CboSucursal").Text = "TODAS"
            C(Of ComboBox)(F, "CboEjercicio").Text = "2031"
            Clic(F, "CmdAceptar")
            Assert.That(Valor("Select mes_3 From Cierre_Procesos Where sistema = 'CONTABILIDAD' And id_empresa = '01' And ejercicio = 2031"), [Is].EqualTo("ABIERTO"))

            Dim Grid = C(Of DataGridView)(F, "Grid")
            C(Of ComboBox)(F, "CboEjercicioConsulta").Text = "2031"
            Clic(F, "CmdRefrescar")
            ' Appending "" turns a Nothing cell into an empty string, so the comparison cannot
            ' fail on an empty row.
            Dim Renglon = Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("ColModulo").Value & "" = "CONTABILIDAD")
            Dim Marzo As Integer = Grid.Columns("ColMarzo").Index
            ' Yes answers the confirmation that the double-click raises.
            Dialogos.Respuesta = MsgBoxResult.Yes
            ' The current cell is set as well as the event arguments, so the handler finds March
            ' selected whichever one it reads.
            Grid.CurrentCell = Renglon.Cells(Marzo)
            Evento(F, "Grid_CellContentDoubleClick", New DataGridViewCellEventArgs(Marzo, Renglon.Index))
            Assert.That(Valor("Select mes_3 From Cierre_Procesos Where sistema = 'CONTABILIDAD' And ejercicio = 2031"), [Is].EqualTo("CERRADO"))
            ' With March closed, a 2031/03/15 entry is refused with a message containing
            ' "cerrado", while 2031/04/15 in the still-open April is saved.
            Assert.That(CapturaPoliza("2031/03/15"), [Is].False)
            Assert.That(Hubo("cerrado"), [Is].True)
            Assert.That(CapturaPoliza("2031/04/15"), [Is].True)

            ' The row is looked up again, so the test does not depend on whether the first toggle
            ' refilled the grid.
            Renglon = Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("ColModulo").Value & "" = "CONTABILIDAD")
            Grid.CurrentCell = Renglon.Cells(Marzo)
            ' A second double-click on the same closed month reopens it, and March capture is
            ' accepted again.
            Evento(F, "Grid_CellContentDoubleClick", New DataGridViewCellEventArgs(Marzo, Renglon.Index))
            Assert.That(Valor("Select mes_3 From Cierre_Procesos Where sistema = 'CONTABILIDAD' And ejercicio = 2031"), [Is].EqualTo("ABIERTO"))
            Assert.That(CapturaPoliza("2031/03/15"), [Is].True)
        Finally
            ' Removing the handler in Finally keeps later tests from auto-answering the supervisor
            ' dialog.
            RemoveHandler Supervisor.VisibleChanged, AddressOf Autoriza
        End Try
    End Sub

    '##### Regenerar saldos #####

    <Test>
    Public Sub RegenerarSaldosLosReconstruyeDeLasPolizasActualizadas()
        ' The oldest year the screen offers, which no other data uses.
        Dim Anio As String = CStr(Year(Date.Today) - 10)
        ' 9U01 is a non-postable header and 9U01.01 its postable debit-nature child, so a
        ' regeneration must roll the child's totals up.
        ConsultaAparte("Insert Into CuentasCtb (id_empresa, id_cuentactb, id_mayor, nombre, nivel, afectable, naturaleza) Values " &
                       "('01', '9U01', '9U01', 'BANCOS REGENERA', 1, 'NO', 'DEUDORA'), ('01', '9U01.01', '9U01', 'BANCO REGENERA', 2, 'SI', 'DEUDORA')")
        ' Only the ACTUALIZAD status is seeded, and the period is year plus month, for example
        ' 203103 in 2031.
        ConsultaAparte("Insert Into Polizas (id_empresa, id_sucursal, fecha, serie, numero, poliza, periodo, debe, haber, estatus) Values " &
                       "('01', '001', '" & Anio & "-03-10', 'UC', 1, 'UC-REGENERA', '" & Anio & "03', 500, 120, 'ACTUALIZAD')")
        ' Two lines on the same account, 500 debit and 120 credit, give a March net of 500 - 120 =
        ' 380.
        ConsultaAparte("Insert Into PolizasDet (id_empresa, id_sucursal, fecha, serie, numero, poliza, renglon, periodo, id_cuentactb, debe, haber) Values " &
                       "('01', '001', '" & Anio & "-03-10', 'UC', 1, 'UC-REGENERA', 1, '" & Anio & "03', '9U01.01', 500, 0), " &
                       "('01', '001', '" & Anio & "-03-10', 'UC', 1, 'UC-REGENERA', 2, '" & Anio & "03', '9U01.01', 0, 120)")
        'The main window is on another company: the one chosen on the screen is regenerated.
        ConsultaAparte("Insert Into Empresas (id_empresa, nombre, rfc) Values ('02', 'SEGUNDA EMPRESA', 'SEM020202AB2') On Conflict Do Nothing")
        ' Company 02 is inserted just above, so the company table is reloaded before the main
        ' combo is switched to it.
        Carga_dtEmpresas()
        If Not Principal.CboEmpresas.Items.Contains("02") Then Principal.CboEmpresas.Items.Add("02")
        ' The main window is put on 02 while the screen is set to 01, so the saldos of 9U01 only
        ' come out right if the screen's own choice is used.
        Principal.CboEmpresas.Text = "02"
        Try
            Dim F = Abrir("FrmCtbRegeneraSal")
            C(Of ComboBox)(F, "Txt_Ejercicio").Text = Anio
            C(Of ComboBox)(F, "Cbo_Empresas").Text = "01"
            ' The end-period LostFocus is raised as leaving the field would raise it, before
            ' Aceptar.
            Evento(F, "Txt_PerFin_LostFocus")
            Clic(F, "Cmd_Aceptar")
        Finally
            ' Company 01 is restored in Finally, so a failure here does not leave later tests on
            ' 02.
            Principal.CboEmpresas.Text = "01"
        End Try
        Assert.That(Hubo("Proceso Terminado"), [Is].True)
        ' The child's March movement is 500 - 120 = 380.
        Assert.That(Valor("Select debe_mar - haber_mar From CtbSaldos Where id_cuentactb = '9U01.01' And ejercicio = " & Anio), [Is].EqualTo(380D))
        ' The header carries 380 as its December balance: the child's total rolls up to 9U01 and
        ' carries through April to December, which have no movements.
        Assert.That(Valor("Select saldo_dic From CtbSaldos Where id_cuentactb = '9U01' And ejercicio = " & Anio), [Is].EqualTo(380D))
    End Sub

    '##### Reorganizar niveles #####

    <Test>
    Public Sub ReorganizarNivelesDaACadaCuentaElNivelDeSuPadreMasUno()
        ' Seeded levels are wrong on purpose: the subaccount has 1 instead of 2 and the
        ' sub-subaccount 5 instead of 3.
        ConsultaAparte("Insert Into CuentasCtb (id_empresa, id_cuentactb, id_mayor, nombre, nivel) Values " &
                       "('01', '9U02', '9U02', 'GASTOS NIVELES', 1), ('01', '9U02.01', '9U02', 'PAPELERIA', 1), ('01', '9U02.01.001', '9U02', 'HOJAS', 5)")
        Dim F = Abrir("frmCtbReorganizarNiveles")
        C(Of TextBox)(F, "TxtMayor").Text = "9U02"
        Clic(F, "cmdRefrescar")
        ' Only the two wrong levels are flagged DIFIERE; the header's level 1 already fits.
        Assert.That(C(Of DataGridView)(F, "Grid").Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Cells("ColResultado").Value & "" = "DIFIERE"), [Is].EqualTo(2))
        Dialogos.Respuesta = MsgBoxResult.Yes
        Clic(F, "BtnReorganizarCuentas")
        ' string_agg ordered by account gives one text to compare: 1 for the header, then parent
        ' plus one at each step.
        Assert.That(Valor("Select string_agg(id_cuentactb || '=' || nivel, ',' Order By id_cuentactb) From CuentasCtb Where id_cuentactb Like '9U02%'"),
                    [Is].EqualTo("9U02=1,9U02.01=2,9U02.01.001=3"))
    End Sub

    '##### Reorganizar afectables #####

    <Test>
    Public Sub ReorganizarAfectablesCorrigeLasCuentasQueDifieren()
        ' The header has children but is postable, LUZ is a leaf but not postable, and AGUA is
        ' already right, so two of the three differ.
        ConsultaAparte("Insert Into CuentasCtb (id_empresa, id_cuentactb, id_mayor, nombre, nivel, afectable) Values " &
                       "('01', '9U03', '9U03', 'GASTOS AFECTA', 1, 'SI'), ('01', '9U03.01', '9U03', 'LUZ', 2, 'NO'), ('01', '9U03.02', '9U03', 'AGUA', 2, 'SI')")
        Dim F = Abrir("frmCtbReorgAfect")
        C(Of TextBox)(F, "TxtMayor").Text = "9U03"
        ' With the check on, the grid lists only mismatched accounts, so AGUA is left out.
        C(Of CheckBox)(F, "ChkDifiere").Checked = True
        Clic(F, "cmdRefrescar")
        Dim Grid = C(Of DataGridView)(F, "Grid")
        ' ColActual shows the value the account should take, NO for the header and SI for the
        ' leaf.
        Assert.That(Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("ColCuentaCtb").Value & "=" & r.Cells("ColActual").Value).ToArray(),
                    [Is].EqualTo({"9U03=NO", "9U03.01=SI"}))
        Dialogos.Respuesta = MsgBoxResult.Yes
        Clic(F, "BtnReorganizarCuentas")
        ' The count in the message equals the two mismatched rows.
        Assert.That(Hubo("Se actualizaron : 2"), [Is].True)
        Assert.That(Valor("Select string_agg(id_cuentactb || '=' || afectable, ',' Order By id_cuentactb) From CuentasCtb Where id_cuentactb Like '9U03%'"),
                    [Is].EqualTo("9U03=NO,9U03.01=SI,9U03.02=SI"))
        ' After updating, no account differs, so the refreshed filtered grid is empty.
        Assert.That(Grid.Rows.Count, [Is].EqualTo(0))
    End Sub

    '##### Concentrador de cierre #####

    <Test>
    Public Sub UnSnapshotDelCierreSeGeneraYSuBalanzaSeExporta()
        ' The account is created under mayor 1106 in a company other than 01.
        ConsultaAparte("Insert Into CuentasCtb (id_empresa, id_cuentactb, id_mayor, nombre, nivel, afectable) Values ('EAGLE', '1106.9U', '1106', 'INVENTARIO CIERRE', 2, 'SI')")
        ' A single ACTUALIZAD entry in March 2031 charges 700 to that account.
        ConsultaAparte("Insert Into Polizas (id_empresa, id_sucursal, fecha, serie, numero, poliza, periodo, debe, haber, estatus) Values " &
                       "('EAGLE', '001', '2031-03-10', 'UC', 1, 'UC-CONCENTRA', '203103', 700, 0, 'ACTUALIZAD')")
        ConsultaAparte("Insert Into PolizasDet (id_empresa, id_sucursal, fecha, serie, numero, poliza, renglon, periodo, id_cuentactb, debe, haber) Values " &
                       "('EAGLE', '001', '2031-03-10', 'UC', 1, 'UC-CONCENTRA', 1, '203103', '1106.9U', 700, 0)")
        ' The two input boxes of the snapshot take the year and the month; the confirmation is answered Yes.
        Dim Respuestas As New Queue(Of String)({"2031", "3"})
        ' The snapshot asks through modal input boxes that block the test thread, and a WinForms
        ' Timer still ticks inside their message loop. Each 100 ms tick fills one box.
        Dim Reloj As New Timer With {.Interval = 100}
        AddHandler Reloj.Tick, Sub()
                                   ' Matching the exact type Form excludes every screen subclass,
                                   ' leaving the plain input-box window with that title.
                                   Dim Caja = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(v) v.GetType() Is GetType(Form) AndAlso v.Visible AndAlso v.Text = "Generar Snapshot")
                                   ' Once both answers are used, later ticks do nothing, so no
                                   ' other dialog gets answered.
                                   If Caja Is Nothing OrElse Respuestas.Count = 0 Then Exit Sub
                                   ' The first text box gets the next answer, 2031 and then 3.
                                   ' Setting DialogResult to OK closes the box, as pressing OK
                                   ' would.
                                   Caja.Controls.OfType(Of TextBox).First().Text = Respuestas.Dequeue()
                                   Caja.DialogResult = DialogResult.OK
                               End Sub
        Reloj.Start()
        Dim F = Abrir("frmConcentradorCierre")
        Dialogos.Respuesta = MsgBoxResult.Yes
        Clic(F, "btnGenerarSnapshot")
        ' Disposing stops the timer before the assertions.
        Reloj.Dispose()
        ' The closing message names the year and period that were entered.
        Assert.That(Hubo("ejercicio 2031 periodo 3"), [Is].True)
        ' The snapshot combo now selects the new snapshot, whose header records the type MANUAL.
        Assert.That(Valor("Select tipo From zz_snap_cierre_cab Where id_snapshot = @S", "@S", C(Of ComboBox)(F, "cboSnapshot").SelectedValue), [Is].EqualTo("MANUAL"))

        C(Of ComboBox)(F, "cboHoja").SelectedItem = "BALANZA"
        Clic(F, "btnConsultar")
        ' Single requires exactly one balance row for the seeded data.
        Dim Renglon As DataRow = CType(C(Of DataGridView)(F, "Grid").DataSource, DataTable).Rows.Cast(Of DataRow).Single()
        ' The row shows account 1106, the mayor, not 1106.9U, with the subaccount's name; charges
        ' and final balance are both 700 because only a charge was posted.
        Assert.That({Renglon("Cuenta"), Renglon("Nombre"), CDec(Renglon("Cargos")), CDec(Renglon("Saldo Final"))}, [Is].EqualTo({"1106", "INVENTARIO CIERRE", 700D, 700D}))
        Clic(F, "btnExportar")
        ' The greatest matching file name in the program's temp folder is taken as the workbook
        ' just written.
        Dim Libro = IO.Directory.GetFiles(IO.Path.Combine(IO.Path.GetTempPath(), "elraVia"), "frmConcentradorCierre_*.xlsx").Max()
        Using Paquete As New OfficeOpenXml.ExcelPackage(New IO.FileInfo(Libro))
            Dim Hoja = Paquete.Workbook.Worksheets(1)
            ' Row 1 holds the headers and row 2 the single data row; column 6 is Cargos, and
            ' column 4 holds the name.
            Assert.That({Hoja.Cells(1, 6).Text, Hoja.Cells(2, 4).Text, Hoja.Cells(2, 6).Text}, [Is].EqualTo({"Cargos", "INVENTARIO CIERRE", "700"}))
        End Using
    End Sub

    '##### Base de datos temporal #####

    'The button downloads Temporal.accdb from the updates host (the web stand-in, reached through the
    'proxy of the settings) into C:\NetVOficina\, which Mono reads as C:/NetVOficina of the current folder.
    <Test>
    Public Sub LaBaseTemporalSeDescargaEnSuCarpeta()
        ' This is the forward-slash form of the target folder that the header comment describes.
        Dim Archivo As String = "C:/NetVOficina/Temporal.accdb"
        ' Deleting any previous copy makes the later read prove a fresh download.
        If IO.File.Exists(Archivo) Then IO.File.Delete(Archivo)
        Dim F = Abrir("frmNetControl")
        Clic(F, "BtnCopiarBaseTempo")
        ' On failure, the shown messages are joined into the assertion text.
        Assert.IsTrue(Hubo("la base de datos temporal se creo correctamente"), String.Join(" | ", Dialogos.Mensajes))
        ' Only the start of the downloaded content is checked.
        StringAssert.StartsWith("Placeholder for Temporal.accdb", IO.File.ReadAllText(Archivo))
        IO.File.Delete(Archivo)
    End Sub

    '##### Devoluciones de IVA #####

    Private Sub CapturaDevolucion(F As Form, Proveedor As String)
        ' The amounts agree: 16 percent of 1000 is 160, and 1000 + 160 = 1160. Cheque 4455 is the
        ' key the tests search by.
        Clic(F, "cmdNuevo")
        C(Of TextBox)(F, "txtCodProveedor").Text = Proveedor
        C(Of TextBox)(F, "txtFactura").Text = "F-900"
        C(Of ComboBox)(F, "txtTasa").Text = "16"
        C(Of TextBox)(F, "txtSubtotal").Text = "1000"
        C(Of TextBox)(F, "txtIVA").Text = "160"
        C(Of TextBox)(F, "txtTotal").Text = "1160"
        C(Of TextBox)(F, "txtCheque").Text = "4455"
        Clic(F, "cmdAceptar")
    End Sub

    <Test>
    Public Sub UnaDevolucionDeIvaSeCapturaYSuReporteLaTrae()
        ConsultaAparte("Insert Into Proveedores (proveedor, nombre, rfc) Values ('9901', 'PROVEEDOR IVA', 'PIV010101AB1')")
        Dim F = Abrir("frmAbcDevoluciones")
        CapturaDevolucion(F, "9901")
        ' A new refund is stored with status CAPTURA and the entered IVA.
        Assert.That(Valor("Select iva From DevolucionesIVA Where proveedor = '9901' And cheque = '4455' And estatus = 'CAPTURA'"), [Is].EqualTo(160D))
        ' The list reloads after the save and shows the new cheque.
        Assert.That(C(Of DataGridView)(F, "Grid").Rows.Cast(Of DataGridViewRow).Any(Function(r) r.Cells("ColCheque").Value & "" = "4455"), [Is].True)

        ' Yes answers the question the report button asks before building it.
        Dialogos.Respuesta = MsgBoxResult.Yes
        Clic(F, "cmdReporteSilvia")
        ' The report document the form keeps after building is read directly to check its layout
        ' file and data.
        Dim Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument = CType(F, frmAbcDevoluciones).Reporte
        Assert.That(Reporte.FileName, [Does].EndWith("rptDevolucionesIVADetGarnozo.rpt"))
        Dim Renglon As DataRow = Reporte.DataSource.Rows.Cast(Of DataRow).Single()
        ' The report data holds formatted text: two decimals, with a thousands separator on the
        ' total.
        Assert.That({Renglon("Cheque"), Renglon("IVA"), Renglon("Importe")}, [Is].EqualTo({"4455", "160.00", "1,160.00"}))

        'The totals row is no movement to view or roll back.
        Dim Lista = C(Of DataGridView)(F, "Grid")
        ' The last row is the totals row. The first visible cell is chosen because the grid
        ' refuses a hidden cell as current.
        Lista.CurrentCell = Lista.Rows(Lista.Rows.Count - 1).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        Clic(F, "cmdConsultar")
        ' Consulting the totals row finds no movement.
        Assert.That(Hubo("No Ha Sido Localizado"), [Is].True)
        Clic(F, "CmdDesactualizar")
        ' Rolling back the totals row gives the same message again, so it appears twice in this
        ' test's messages.
        Assert.That(Dialogos.Mensajes.Where(Function(m) m.Contains("No Ha Sido Localizado")).Count(), [Is].EqualTo(2))
    End Sub

    <Test>
    Public Sub UnaDevolucionDeUnProveedorInexistenteNoSeGraba()
        Dim F = Abrir("frmAbcDevoluciones")
        ' Supplier 9902 is never inserted, so the capture must be refused.
        CapturaDevolucion(F, "9902")
        Assert.That(Hubo("No Existe"), [Is].True)
        ' The refused capture writes nothing.
        Assert.That(Valor("Select Count(*) From DevolucionesIVA Where proveedor = '9902'"), [Is].EqualTo(0))
    End Sub

    'The supplier search of the RFC update (opened from a refund) shows the picker once.
    <Test>
    Public Sub LaBusquedaDelProveedorDelRfcMuestraUnaVezLaLista()
        ' The default instance of the picker is the one the RFC screen shows, so the handler goes
        ' on that instance.
        Dim Sel As frmSelProveedor = Global.elraVia.My.MyProject.Forms.frmSelProveedor
        Dim Veces As Integer
        Dim Cancela As EventHandler = Sub()
                                          ' Each time the picker shows, it is counted and
                                          ' cancelled after the handler returns. A second showing
                                          ' would raise the count above one.
                                          If Sel.Visible Then Veces += 1 : Sel.BeginInvoke(New MethodInvoker(AddressOf Sel.cmdCancelar.PerformClick))
                                      End Sub
        AddHandler Sel.VisibleChanged, Cancela
        Dim F As frmActualizarRFC = Global.elraVia.My.MyProject.Forms.frmActualizarRFC
        F.Show()
        Clic(F, "cmdBuscaProvConsulta")
        ' The handler is removed before closing, so later tests see the normal picker.
        RemoveHandler Sel.VisibleChanged, Cancela
        F.Close()
        Assert.That(Veces, [Is].EqualTo(1))
    End Sub

End Class
