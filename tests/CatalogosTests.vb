Imports elraVia
Imports OfficeOpenXml

'The catalog screens (menu group GENERAL), each opened from the menu as the program does, driven through
'its buttons, and checked in the database.
<TestFixture>
Public Class CatalogosTests

    ''' <summary>
    ''' Each test starts a session and deletes what earlier runs may have left: the tests write
    ''' account codes under 9T, cost centres and series under T, afectaciones named TPRUEBA…,
    ''' division T1 for the warehouse rows, and the ADMIN permission row. The pattern 'TPRUEBA%'
    ''' also covers TPRUEBA2.
    ''' </summary>
    <SetUp>
    Public Sub Iniciar()
        Sesion()
        ' Deleting ADMIN's permission rows matters to the series tests:
        ' SeriesAltaDuplicadaModificaYElimina grants MODIFICAR_SERIES_CTB, and
        ' SinPermisoNiSupervisorNoSeModificaUnaSerie expects the permission message, so that grant
        ' must not carry over.
        Limpia("Delete From CuentasCtb Where id_cuentactb Like '9T%'", "Delete From CentrosCostoConta Where id_ccosto Like 'T%'",
              "Delete From AfContable Where afcontable Like 'TPRUEBA%'", "Delete From Series Where serie Like 'T%'",
              "Delete From AfContable_Almacen Where division = 'T1'", "Delete From alm.Familias Where division = 'T1'",
              "Delete From Gob_Usuarios_Permisos Where usuario = 'ADMIN'")
    End Sub

    <TearDown>
    Public Sub Terminar()
        ' The forms are closed while the shared connection Glb_cnnServer is still there; it is
        ' disposed only after them.
        CerrarHijos()
        Glb_cnnServer.Dispose()
    End Sub

    '##### Ayudas: el renglon de la lista #####

    'Makes the grid row whose column holds Valor the current one.
    Private Shared Sub Elige(Forma As Form, Columna As String, Valor As String)
        ' Elige works on the grid named Grid, so it serves every screen in this fixture.
        Dim Grid = C(Of DataGridView)(Forma, "Grid")
        ' First throws when no row matches, so a missing row fails the test here. Trim with & ""
        ' turns a Nothing cell into "" before the comparison.
        Dim Renglon = Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(Columna).Value & "") = Valor)
        ' The first visible cell is used because a DataGridView refuses a cell in a hidden column
        ' as its current cell.
        Grid.CurrentCell = Renglon.Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
    End Sub

    '##### Catalogo de cuentas #####

    Private Sub AltaCuenta(F As Form, Cuenta As String, Nombre As String)
        ' cmdNuevo must come first so the screen is in add mode before its fields are filled.
        Clic(F, "cmdNuevo")
        C(Of TextBox)(F, "txtCuentaContable").Text = Cuenta
        ' The text is set in code and the focus never moves, so the LostFocus handler is raised by
        ' hand. It is the step that checks the code; the duplicate-major test gets its message
        ' from it.
        Evento(F, "txtCuentaContable_LostFocus")
        C(Of TextBox)(F, "txtNombre").Text = Nombre
        ' AltaCuenta answers no dialog, so a new account is saved on Aceptar alone.
        Clic(F, "CmdAceptar")
    End Sub

    <Test>
    Public Sub CuentasContablesAltaListaModificaYElimina()
        Dim F = Abrir("frmAbcCuentasContables")
        AltaCuenta(F, "9T01", "CAJA PRUEBA")
        ' The subaccount is added after its major, as the asserted level 2 for 9T01.01 under 9T01
        ' requires.
        AltaCuenta(F, "9T01.01", "CAJA CHICA PRUEBA")
        Assert.That(Valor("Select nivel From CuentasCtb Where id_empresa = '01' And id_cuentactb = '9T01.01'"), [Is].EqualTo(2))
        ' The parent that gains a subaccount is no longer postable.
        Assert.That(Valor("Select afectable From CuentasCtb Where id_cuentactb = '9T01'"), [Is].EqualTo("NO"))

        ' The filter narrows the list to the test's accounts before the rows are counted and
        ' exported.
        C(Of TextBox)(F, "txtFiltroCuenta").Text = "9T01"
        Clic(F, "CmdRefrescar")
        Assert.That(C(Of DataGridView)(F, "Grid").Rows.Count, [Is].EqualTo(3))
        ' Yes answers the export's question so the workbook is written.
        Dialogos.Respuesta = MsgBoxResult.Yes
        Clic(F, "BtnExporta_a_Excel")
        ' Max takes the greatest path in string order. When no file matches it gives Nothing, and
        ' the FileInfo constructor then throws, which fails the test.
        Dim Libro = IO.Directory.GetFiles(IO.Path.Combine(IO.Path.GetTempPath(), "elraVia"), "frmAbcCuentasContables_*.xlsx").Max()
        Using Paquete As New ExcelPackage(New IO.FileInfo(Libro))
            ' Any cell of the first sheet may hold the name; its column is not checked.
            Assert.That(Paquete.Workbook.Worksheets(1).Cells.Any(Function(c) c.Text = "CAJA CHICA PRUEBA"), [Is].True)
        End Using

        ' The row is chosen again after the export so Modificar acts on the subaccount, not
        ' whatever row is current.
        Elige(F, "ColId_CuentaCtb", "9T01.01")
        Clic(F, "CmdModificar")
        C(Of TextBox)(F, "txtNombre").Text = "FONDO FIJO PRUEBA"
        ' Yes confirms the modification when Aceptar asks.
        Dialogos.Respuesta = MsgBoxResult.Yes
        Clic(F, "CmdAceptar")
        Assert.That(Valor("Select nombre From CuentasCtb Where id_cuentactb = '9T01.01'"), [Is].EqualTo("FONDO FIJO PRUEBA"))

        ' Elige runs once more because the list may have been reloaded by the save.
        Elige(F, "ColId_CuentaCtb", "9T01.01")
        Clic(F, "CmdEliminar")
        ' Aceptar after Eliminar carries out the deletion; the count of 0 shows the row is gone.
        Clic(F, "CmdAceptar")
        Assert.That(Valor("Select Count(*) From CuentasCtb Where id_cuentactb = '9T01.01'"), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub UnaCuentaConSubcuentasNoSeElimina()
        Dim F = Abrir("frmAbcCuentasContables")
        AltaCuenta(F, "9T02", "BANCOS PRUEBA")
        AltaCuenta(F, "9T02.01", "BANCO UNO PRUEBA")
        C(Of TextBox)(F, "txtFiltroCuenta").Text = "9T02"
        Clic(F, "CmdRefrescar")
        ' The major 9T02, not its subaccount, is chosen, so the delete meets the rule that a major
        ' with subaccounts stays.
        Elige(F, "ColId_CuentaCtb", "9T02")
        Clic(F, "CmdEliminar")
        Dialogos.Respuesta = MsgBoxResult.Yes
        Clic(F, "CmdAceptar")
        ' The refusal message must have come up, and the count of 1 shows the row was left in
        ' place.
        Assert.That(Hubo("no se puede eliminar"), [Is].True)
        Assert.That(Valor("Select Count(*) From CuentasCtb Where id_cuentactb = '9T02'"), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub UnaCuentaSinCodigoOConMayorRepetidaSeRechaza()
        Dim F = Abrir("frmAbcCuentasContables")
        Clic(F, "cmdNuevo")
        ' Aceptar on an empty new record must be rejected with the required-field message.
        Clic(F, "CmdAceptar")
        Assert.That(Hubo("es Obligatorio"), [Is].True)
        AltaCuenta(F, "9T03", "MAYOR PRUEBA")
        Clic(F, "cmdNuevo")
        C(Of TextBox)(F, "txtCuentaContable").Text = "9T03"
        ' Leaving the code box with the existing major 9T03 raises "de Mayor ya Existe" from the
        ' LostFocus handler, before any save.
        Evento(F, "txtCuentaContable_LostFocus")
        Assert.That(Hubo("de Mayor ya Existe"), [Is].True)
        ' The pointer over Cancelar lets the code box lose focus without being checked again.
        BtnCancelar = True
        ' BtnCancelar is put back right after, or every later LostFocus check in the run would be
        ' skipped.
        Clic(F, "CmdCancela")
        BtnCancelar = False
        ' The count of 1 shows neither the cancelled entry nor a second 9T03 was stored.
        Assert.That(Valor("Select Count(*) From CuentasCtb Where id_cuentactb = '9T03'"), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub LosAtributosDeUnaMayorNoPasanAOtraMayorQueEmpiezaIgual()
        ' Inserted directly rather than through the screen. 9T1 and 9T10 share the text 9T1, so a
        ' plain prefix match on '9T1%' would also reach 9T10; the test shows only 9T1.01, whose
        ' id_mayor is 9T1, gets the attribute.
        ConsultaAparte("Insert Into CuentasCtb (id_empresa, id_cuentactb, id_mayor, nombre, nivel) Values " &
                       "('01', '9T1', '9T1', 'MAYOR PRUEBA', 1), ('01', '9T1.01', '9T1', 'SUBCUENTA PRUEBA', 2), ('01', '9T10', '9T10', 'OTRA MAYOR PRUEBA', 1)")
        Dim F = Abrir("frmAbcCuentasContables")
        C(Of TextBox)(F, "txtFiltroCuenta").Text = "9T1"
        Clic(F, "CmdRefrescar")
        Elige(F, "ColId_CuentaCtb", "9T1")
        Clic(F, "CmdModificar")
        ' TxtClave1 is the attribute that should flow down to the subaccounts.
        C(Of TextBox)(F, "TxtClave1").Text = "GRUPO 9T1"
        ' Yes to the change and to passing the attributes down to the subaccounts.
        Dialogos.Respuesta = MsgBoxResult.Yes
        Clic(F, "CmdAceptar")
        Assert.That(Valor("Select clave1 From CuentasCtb Where id_cuentactb = '9T1.01'"), [Is].EqualTo("GRUPO 9T1"))
        ' 9T10 must keep the empty clave1 it had, proving the change stayed inside its own major.
        Assert.That(Valor("Select clave1 From CuentasCtb Where id_cuentactb = '9T10'"), [Is].EqualTo(""))
    End Sub

    '##### Centros de costo #####

    <Test>
    Public Sub CentrosDeCostoAltaListaModificaYElimina()
        Dim F = Abrir("frmAbcCentrosCostoConta")
        Clic(F, "cmdNuevo")
        ' The type is part of the key: the check selects on id_empresa, tipo_costo and id_ccosto
        ' together.
        C(Of ComboBox)(F, "CmbTipo").Text = "ADMVO"
        C(Of TextBox)(F, "TxtCentroCosto").Text = "T01"
        C(Of TextBox)(F, "TxtNombre").Text = "VENTAS PRUEBA"
        Clic(F, "CmdAceptar")
        Assert.That(Valor("Select nombre From CentrosCostoConta Where id_empresa = '01' And tipo_costo = 'ADMVO' And id_ccosto = 'T01'"), [Is].EqualTo("VENTAS PRUEBA"))
        ' After the save the grid must already list T01 without a refresh click.
        Assert.That(C(Of DataGridView)(F, "Grid").Rows.Cast(Of DataGridViewRow).Any(Function(r) r.Cells("ColCentroCosto").Value & "" = "T01"), [Is].True)

        Elige(F, "ColCentroCosto", "T01")
        Clic(F, "CmdModificar")
        C(Of TextBox)(F, "TxtNombre").Text = "COMPRAS PRUEBA"
        ' Yes confirms the change when Aceptar asks.
        Dialogos.Respuesta = MsgBoxResult.Yes
        Clic(F, "CmdAceptar")
        Assert.That(Valor("Select nombre From CentrosCostoConta Where id_ccosto = 'T01'"), [Is].EqualTo("COMPRAS PRUEBA"))

        Elige(F, "ColCentroCosto", "T01")
        Clic(F, "CmdEliminar")
        ' Aceptar after Eliminar deletes the row; the count of 0 checks it.
        Clic(F, "CmdAceptar")
        Assert.That(Valor("Select Count(*) From CentrosCostoConta Where id_ccosto = 'T01'"), [Is].EqualTo(0))

        Clic(F, "cmdNuevo")
        ' A blank type is the empty-input case: Aceptar must refuse with "no Puede Estar Vacio".
        C(Of ComboBox)(F, "CmbTipo").Text = ""
        Clic(F, "CmdAceptar")
        Assert.That(Hubo("no Puede Estar Vacio"), [Is].True)
    End Sub

    '##### Afectaciones contables #####

    <Test>
    Public Sub AfectacionesContablesAltaDuplicadaModificaYElimina()
        Dim F = Abrir("frmAbcAfeContable")
        ' The same entry is saved twice; the second Aceptar meets the existing row.
        For Vez As Integer = 1 To 2
            Clic(F, "cmdNuevo")
            C(Of ComboBox)(F, "Cbo_AfContable").Text = "TPRUEBA"
            C(Of TextBox)(F, "Txt_Tipo").Text = "VENTA"
            C(Of ComboBox)(F, "Txt_Orden").Text = "3"
            C(Of TextBox)(F, "Txt_Descripcion").Text = "VENTA DE CONTADO"
            ' The account is the @ctabanco1 variable as typed, and the query expects it stored
            ' unchanged.
            C(Of TextBox)(F, "Txt_Cuenta").Text = "@ctabanco1"
            C(Of ComboBox)(F, "Cbo_DebeHaber").Text = "DEBE"
            Clic(F, "CmdAceptar")
        Next
        ' The duplicate must be reported, and the stored cuenta shows the first row was not
        ' overwritten.
        Assert.That(Hubo("ya existe"), [Is].True)
        Assert.That(Valor("Select cuenta From AfContable Where id_empresa = '01' And afcontable = 'TPRUEBA' And tipo = 'VENTA'"), [Is].EqualTo("@ctabanco1"))
        ' Cancela leaves the rejected entry so the screen is back in list mode before the refresh.
        Clic(F, "CmdCancela")

        Clic(F, "CmdRefrescar")
        ' ColTipo holds VENTA for the row made above.
        Elige(F, "ColTipo", "VENTA")
        Clic(F, "CmdModificar")
        C(Of TextBox)(F, "Txt_Descripcion").Text = "VENTA A CREDITO"
        ' Yes confirms the modification.
        Dialogos.Respuesta = MsgBoxResult.Yes
        Clic(F, "CmdAceptar")
        Assert.That(Valor("Select descripcion From AfContable Where afcontable = 'TPRUEBA'"), [Is].EqualTo("VENTA A CREDITO"))

        Elige(F, "ColTipo", "VENTA")
        Clic(F, "CmdEliminar")
        ' Aceptar after Eliminar removes the row; the count checks it.
        Clic(F, "CmdAceptar")
        Assert.That(Valor("Select Count(*) From AfContable Where afcontable = 'TPRUEBA'"), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub CatalogoDeAfectacionesAltaModificaYElimina()
        ' TPRUEBA2 is inserted before the screen opens, so the group already exists when the
        ' screen loads. The setup's 'TPRUEBA%' delete removes it again.
        ConsultaAparte("Insert Into AfContable (id_empresa, afcontable, tipo, descripcion) Values ('01', 'TPRUEBA2', 'BASE', 'GRUPO PRUEBA')")
        Dim F = Abrir("frmAfcontable")
        Clic(F, "cmdNuevo")
        ' Company and group are chosen on this screen, unlike frmAbcAfeContable.
        C(Of ComboBox)(F, "CmbEmpresas").Text = "01"
        C(Of ComboBox)(F, "CmbAfcontable").Text = "TPRUEBA2"
        C(Of TextBox)(F, "txtTipo").Text = "COMPRA"
        C(Of TextBox)(F, "txtOrden").Text = "1"
        C(Of TextBox)(F, "txtDescripcion").Text = "COMPRA PRUEBA"
        C(Of TextBox)(F, "txtCuenta").Text = "@cta1prov"
        Clic(F, "CmdAceptar")
        Assert.That(Valor("Select descripcion From AfContable Where afcontable = 'TPRUEBA2' And tipo = 'COMPRA'"), [Is].EqualTo("COMPRA PRUEBA"))

        ' In this screen the grid column is named Tipo, not ColTipo.
        Elige(F, "Tipo", "COMPRA")
        Clic(F, "cmdModificar")
        C(Of TextBox)(F, "txtDescripcion").Text = "COMPRA CAMBIADA"
        ' Yes confirms the change.
        Dialogos.Respuesta = MsgBoxResult.Yes
        Clic(F, "CmdAceptar")
        Assert.That(Valor("Select descripcion From AfContable Where afcontable = 'TPRUEBA2' And tipo = 'COMPRA'"), [Is].EqualTo("COMPRA CAMBIADA"))

        Elige(F, "Tipo", "COMPRA")
        Clic(F, "cmdEliminar")
        ' Aceptar after cmdEliminar deletes the COMPRA row; the count of 0 checks it.
        Clic(F, "CmdAceptar")
        Assert.That(Valor("Select Count(*) From AfContable Where afcontable = 'TPRUEBA2' And tipo = 'COMPRA'"), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub AfectacionesDeAlmacenPorFamilia()
        ' The family goes in division T1, which the setup deletes from alm.Familias and
        ' AfContable_Almacen.
        ConsultaAparte("Insert Into alm.Familias (division, depto, familia, nombre) Values ('T1', 'T2', 'T3', 'FAMILIA PRUEBA')")
        Dim F = Abrir("frmAbcAfeContableAlmacen")
        Clic(F, "CmdRefrescar")
        ' The family row appears in the grid once its row exists in alm.Familias.
        Elige(F, "ColFamilia", "T3")
        Clic(F, "CmdModificar")
        C(Of TextBox)(F, "Txt_Almacen").Text = "1150"
        C(Of TextBox)(F, "Txt_Ventas").Text = "4100"
        ' On a family with no accounts yet, Aceptar stores the row with no confirmation set; the
        ' query's articulo = '' picks that row.
        Clic(F, "CmdAceptar")
        Assert.That(Valor("Select ctactb_ventas From AfContable_Almacen Where id_empresa = '01' And familia = 'T3' And articulo = ''"), [Is].EqualTo("4100"))

        Elige(F, "ColFamilia", "T3")
        Clic(F, "CmdModificar")
        C(Of TextBox)(F, "Txt_Ventas").Text = "4200"
        ' The second change edits the stored row, and Yes answers its confirmation.
        Dialogos.Respuesta = MsgBoxResult.Yes
        Clic(F, "CmdAceptar")
        Assert.That(Valor("Select ctactb_ventas From AfContable_Almacen Where familia = 'T3'"), [Is].EqualTo("4200"))

        Elige(F, "ColFamilia", "T3")
        Clic(F, "CmdEliminar")
        ' Aceptar after Eliminar removes the family's row; the count of 0 checks it.
        Clic(F, "CmdAceptar")
        Assert.That(Valor("Select Count(*) From AfContable_Almacen Where familia = 'T3'"), [Is].EqualTo(0))
    End Sub

    '##### Series #####

    <Test>
    Public Sub SeriesAltaDuplicadaModificaYElimina()
        ' With MODIFICAR_SERIES_CTB granted to ADMIN, Modificar goes ahead without asking for a
        ' supervisor.
        ConsultaAparte("Insert Into Gob_Usuarios_Permisos (usuario, permiso) Values ('ADMIN', 'MODIFICAR_SERIES_CTB')")
        Dim F = Abrir("frmAbcSeries")
        ' Two saves of series TX: the second must be rejected as existing.
        For Vez As Integer = 1 To 2
            Clic(F, "cmdNuevo")
            C(Of TextBox)(F, "txtSerie").Text = "TX"
            C(Of TextBox)(F, "txtNombre").Text = "SERIE PRUEBA"
            C(Of ComboBox)(F, "CmbEstatus").Text = "ACTIVO"
            Clic(F, "CmdAceptar")
        Next
        Assert.That(Hubo("ya Existe"), [Is].True)
        ' The stored name shows the first row stayed as it was.
        Assert.That(Valor("Select nombre From Series Where id_empresa = '01' And serie = 'TX'"), [Is].EqualTo("SERIE PRUEBA"))
        ' Cancela leaves the rejected entry before the list is refreshed.
        Clic(F, "CmdCancela")

        Clic(F, "CmdRefrescar")
        Elige(F, "ColSerie", "TX")
        Clic(F, "CmdModificar")
        C(Of TextBox)(F, "txtNombre").Text = "SERIE CAMBIADA"
        ' Yes confirms the change.
        Dialogos.Respuesta = MsgBoxResult.Yes
        Clic(F, "CmdAceptar")
        Assert.That(Valor("Select nombre From Series Where serie = 'TX'"), [Is].EqualTo("SERIE CAMBIADA"))

        Elige(F, "ColSerie", "TX")
        Clic(F, "CmdEliminar")
        ' Aceptar after Eliminar deletes TX; the count of 0 checks it.
        Clic(F, "CmdAceptar")
        Assert.That(Valor("Select Count(*) From Series Where serie = 'TX'"), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub SinPermisoNiSupervisorNoSeModificaUnaSerie()
        ' The series is inserted directly, and the setup removed ADMIN's permission, so Modificar
        ' must ask for a supervisor.
        ConsultaAparte("Insert Into Series (id_empresa, serie, nombre) Values ('01', 'TY', 'SERIE AJENA')")
        Dim F = Abrir("frmAbcSeries")
        Clic(F, "CmdRefrescar")
        Elige(F, "ColSerie", "TY")
        ' frmSupervisor is the project's default instance, the same object the screen shows, so
        ' the handler sees it come up.
        Dim Supervisor As frmSupervisor = Global.elraVia.My.MyProject.Forms.frmSupervisor
        ' BeginInvoke posts the click so it runs inside the modal loop once the dialog is up; the
        ' handler runs while the dialog is still being shown.
        Dim Cancela As EventHandler = Sub() If Supervisor.Visible Then Supervisor.BeginInvoke(New MethodInvoker(AddressOf Supervisor.CmdCancelar.PerformClick))
        AddHandler Supervisor.VisibleChanged, Cancela
        ' Reset so the assertion sees only what this Modificar sets.
        AccionSeriesContables = 0
        Clic(F, "CmdModificar")
        ' The handler is removed so later uses of the shared supervisor form are not cancelled.
        RemoveHandler Supervisor.VisibleChanged, Cancela
        Assert.That(Hubo("Permiso"), [Is].True)
        ' After the refusal the screen must not be in the state its value 2 stands for.
        Assert.That(AccionSeriesContables, [Is].Not.EqualTo(2))
    End Sub

    <Test>
    Public Sub ConAutorizacionDelSupervisorSeModificaUnaSerie()
        ConsultaAparte("Insert Into Series (id_empresa, serie, nombre) Values ('01', 'TZ', 'SERIE AUTORIZADA')")
        Dim F = Abrir("frmAbcSeries")
        Clic(F, "CmdRefrescar")
        Elige(F, "ColSerie", "TZ")
        Dim Supervisor As frmSupervisor = Global.elraVia.My.MyProject.Forms.frmSupervisor
        ' The credentials are entered and accepted inside the modal loop, as for the refusal test,
        ' so Modificar proceeds.
        Dim Autoriza As EventHandler = Sub() If Supervisor.Visible Then Supervisor.BeginInvoke(New MethodInvoker(
            Sub()
                Supervisor.txtUsuario.Text = "ADMIN"
                Supervisor.txtPassword.Text = "admin"
                Supervisor.CmdAceptar.PerformClick()
            End Sub))
        AddHandler Supervisor.VisibleChanged, Autoriza
        Clic(F, "CmdModificar")
        RemoveHandler Supervisor.VisibleChanged, Autoriza
        ' Once authorized the screen is in edit mode and the name can be changed and saved.
        C(Of TextBox)(F, "txtNombre").Text = "SERIE AUTORIZADA CAMBIADA"
        Dialogos.Respuesta = MsgBoxResult.Yes
        Clic(F, "CmdAceptar")
        Assert.That(Valor("Select nombre From Series Where serie = 'TZ'"), [Is].EqualTo("SERIE AUTORIZADA CAMBIADA"))
    End Sub

    '##### Catalogo SAT #####

    <Test>
    Public Sub ElCatalogoSatListaLosCodigosDeInicioYSeReemplazaDesdeUnLibro()
        ' The SAT catalog is read first because the test replaces it; Finally puts it back even
        ' when an assertion fails.
        Dim Inicio As DataTable = ConsultaAparte("Select cuenta, nivel, nombre From CuentasCtbSAT")
        Try
            Dim Lista = Abrir("frmCatalogoCuentasSat")
            Clic(Lista, "CmdRefrescar")
            Dim Codigos = C(Of DataGridView)(Lista, "Grid").Rows.Cast(Of DataGridViewRow).Select(Function(r) Trim(r.Cells("ColCuenta").Value & "")).ToList()
            ' The grid must include at least the eight top codes; more rows are allowed.
            Assert.That(Codigos, [Is].SupersetOf({"100", "200", "300", "400", "500", "600", "700", "800"}))

            Dim Libro As String = IO.Path.Combine(IO.Path.GetTempPath(), "CatalogoSatPrueba.xlsx")
            Using Paquete As New ExcelPackage()
                Dim Hoja = Paquete.Workbook.Worksheets.Add("SAT")
                ' A header row and three accounts. Cell (r + 1, c + 1) shifts the zero-based array
                ' to the sheet's one-based cells, so Filas(1, 1) = "100" lands in B2.
                Dim Filas = {{"NIVEL", "CODIGO", "NOMBRE"}, {"1", "100", "Activo"}, {"2", "101", "Caja"}, {"2", "102", "Bancos"}}
                For r As Integer = 0 To 3
                    For c As Integer = 0 To 2
                        Hoja.Cells(r + 1, c + 1).Value = Filas(r, c)
                    Next
                Next
                Paquete.SaveAs(New IO.FileInfo(Libro))
            End Using
            ' Imp Cuentas asks to replace the codes the catalog holds and opens the import.
            Dialogos.Respuesta = MsgBoxResult.Yes
            ' Yes accepts replacing the codes; the import then opens as a child of Principal, and
            ' First throws if it did not.
            Clic(Lista, "CmdImportarCuentas")
            Dim F As Form = Principal.MdiChildren.First(Function(h) h.Name = "frmImpCuentasCtbSAT")
            ' What picking the file leaves (BtnBuscarArchivoExcel asks for it in an open-file dialog).
            C(Of TextBox)(F, "TxtDirectorio").Text = Libro
            C(Of ComboBox)(F, "CmbNombreHoja").Items.Add("SAT")
            C(Of ComboBox)(F, "CmbNombreHoja").SelectedIndex = 0
            ' Enabled by hand because the file pick that would enable it is skipped.
            C(Of Button)(F, "CmdCargarCuentas").Enabled = True
            Clic(F, "CmdCargarCuentas")
            ' Three rows: the header row is not loaded as an account.
            Assert.That(C(Of DataGridView)(F, "Grid").Rows.Count, [Is].EqualTo(3))
            Clic(F, "CmdImportarCuentas")
            Assert.That(Valor("Select nombre From CuentasCtbSAT Where cuenta = '102'"), [Is].EqualTo("Bancos"))
            ' Three rows in all shows the old catalog was replaced, not merged.
            Assert.That(Valor("Select Count(*) From CuentasCtbSAT"), [Is].EqualTo(3))
        Finally
            ReponeCatalogoSat(Inicio)
        End Try
    End Sub

    'Puts back the SAT catalog rows read before a test.
    Private Shared Sub ReponeCatalogoSat(ByVal Inicio As DataTable)
        ' The table is emptied first so the restored rows are not doubled.
        ConsultaAparte("Delete From CuentasCtbSAT")
        For Each Fila As DataRow In Inicio.Rows
            ' Each value is passed as a name/value parameter pair, so names with quotes need no
            ' escaping.
            ConsultaAparte("Insert Into CuentasCtbSAT (cuenta, nivel, nombre) Values (@Cuenta, @Nivel, @Nombre)", "@Cuenta", Fila(0), "@Nivel", Fila(1), "@Nombre", Fila(2))
        Next
    End Sub

    <Test>
    Public Sub ConElCatalogoSatVacioSeAbreLaImportacion()
        Dim Inicio As DataTable = ConsultaAparte("Select cuenta, nivel, nombre From CuentasCtbSAT")
        Try
            ' With no codes there is nothing to replace, and the import must open straight away.
            ConsultaAparte("Delete From CuentasCtbSAT")
            Clic(Abrir("frmCatalogoCuentasSat"), "CmdImportarCuentas")
            Assert.That(Principal.MdiChildren.Any(Function(h) h.Name = "frmImpCuentasCtbSAT"), [Is].True)
        Finally
            ReponeCatalogoSat(Inicio)
        End Try
    End Sub

    <Test>
    Public Sub UnaImportacionSatQueFallaDejaElCatalogoAnterior()
        Dim Antes = Valor("Select Count(*) From CuentasCtbSAT")
        Dim F = Abrir("frmImpCuentasCtbSAT")
        ' What loading a sheet that lists the code 100 twice leaves.
        C(Of DataGridView)(F, "Grid").Rows.Add("0", "100", "Activo")
        C(Of DataGridView)(F, "Grid").Rows.Add("0", "100", "Activo")
        C(Of Button)(F, "CmdImportarCuentas").Enabled = True
        Dialogos.Respuesta = MsgBoxResult.Yes
        Clic(F, "CmdImportarCuentas")
        ' The unchanged count shows a failed import leaves the earlier catalog whole.
        Assert.That(Valor("Select Count(*) From CuentasCtbSAT"), [Is].EqualTo(Antes))
    End Sub

    'Lists the account 9T05 in the code-assignment screen with editing on, its row the current one.
    Private Function EditaCodigosSat() As Form
        ' Inserted directly; the setup's '9T%' delete removes it before the next run.
        ConsultaAparte("Insert Into CuentasCtb (id_empresa, id_cuentactb, id_mayor, nombre, nivel) Values ('01', '9T05', '9T05', 'CAJA SAT PRUEBA', 1)")
        Dim F = Abrir("frmCuentasCtbCodigoSAT")
        C(Of TextBox)(F, "txtFiltroCuenta").Text = "9T05"
        Clic(F, "cmdRefrescar")
        ' Editing is turned on before the row is chosen, so the code cell can be set.
        Clic(F, "CmdActivarEdicion")
        Elige(F, "ColId_CuentaCtb", "9T05")
        Return F
    End Function

    <Test>
    Public Sub ElCodigoSatSeAsignaALasCuentas()
        Dim F = EditaCodigosSat()
        Dim Grid = C(Of DataGridView)(F, "Grid")
        ' The value is set in the cell directly, as typing would leave it.
        Grid.CurrentRow.Cells("ColCodigoSAT").Value = "100"
        Dialogos.Respuesta = MsgBoxResult.Yes
        ' Yes answers the save confirmation.
        Clic(F, "CmdGuardar")
        Assert.That(Valor("Select codigosat From CuentasCtb Where id_cuentactb = '9T05'"), [Is].EqualTo("100"))
        ' The description comes from the SAT catalog, where 100 is Activo.
        Assert.That(Grid.Rows.Cast(Of DataGridViewRow).First().Cells("ColDescripcion").Value, [Is].EqualTo("Activo"))
    End Sub

    <Test>
    Public Sub ElCodigoSatSeBuscaYUnDobleClicLoPoneEnLaCuenta()
        Dim F = EditaCodigosSat()
        Dim Grid = C(Of DataGridView)(F, "Grid")
        ' The current cell is the lookup button's column, the row the lookup result must go to.
        Grid.CurrentCell = Grid.CurrentRow.Cells("ColBuscar")
        ' The lookup is modal: once it shows, a search and a click and double-click on the code's row.
        Dim Sel As FrmSelCuentaContableSAT = Global.elraVia.My.MyProject.Forms.FrmSelCuentaContableSAT
        Dim Busca As EventHandler = Sub() If Sel.Visible Then Sel.BeginInvoke(New MethodInvoker(
            Sub()
                Sel.txtFiltro.Text = "PASIVO"
                Clic(Sel, "cmdRefrescar")
                Dim Renglon = Sel.Grid.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) r.Cells("ColCuenta").Value & "" = "200")
                ' With no row 200 the lookup is closed so the modal wait ends and the assertions
                ' fail instead of hanging.
                If Renglon Is Nothing Then Sel.Close() : Return
                Sel.Grid.CurrentCell = Renglon.Cells(0)
                ' The click then the double-click are raised in that order, as a user's
                ' double-click gives them.
                Evento(Sel, "Grid_CellContentClick", New DataGridViewCellEventArgs(0, Renglon.Index))
                Evento(Sel, "Grid_CellContentDoubleClick", New DataGridViewCellEventArgs(0, Renglon.Index))
            End Sub))
        AddHandler Sel.VisibleChanged, Busca
        ' Column index 5 is passed as the clicked column; the lookup shows modally and this call
        ' returns once it closes.
        Evento(F, "Grid_CellContentClick", New DataGridViewCellEventArgs(5, Grid.CurrentCell.RowIndex))
        RemoveHandler Sel.VisibleChanged, Busca
        ' The text RellenaGrid must not have come up while the grid was filled.
        Assert.That(Hubo("RellenaGrid"), [Is].False)
        Assert.That(Grid.CurrentRow.Cells("ColCodigoSAT").Value, [Is].EqualTo("200"))
        Assert.That(Grid.CurrentRow.Cells("ColDescripcion").Value, [Is].EqualTo("Pasivo"))
    End Sub

    <Test>
    Public Sub CancelarDejaLaEdicionSinGuardarElCodigo()
        Dim F = EditaCodigosSat()
        C(Of DataGridView)(F, "Grid").CurrentRow.Cells("ColCodigoSAT").Value = "100"
        ' Cancelar must drop the unsaved code and put the buttons back to view mode.
        Clic(F, "CmdCancelar")
        Assert.That(C(Of Button)(F, "CmdActivarEdicion").Enabled, [Is].True)
        Assert.That(C(Of Button)(F, "CmdGuardar").Enabled, [Is].False)
        Assert.That(Valor("Select codigosat From CuentasCtb Where id_cuentactb = '9T05'"), [Is].EqualTo(""))
        ' The grid is reloaded, so the cell shows the stored empty code again.
        Assert.That(C(Of DataGridView)(F, "Grid").Rows(0).Cells("ColCodigoSAT").Value, [Is].EqualTo(""))
    End Sub

End Class
