Imports elraVia
Imports System.Reflection

'The shared look-ups and dialogs that many screens call.
<TestFixture>
Public Class ComunTests

    <SetUp>
    Public Sub Iniciar()
        ' Dialogos.Iniciar runs first so Dialogos.Mensajes holds only this test's messages.
        Dialogos.Iniciar()
        Glb_Id_Empresa = "01"
        ' Delete and insert run as one batch, so a rerun does not meet 9C01 already there.
        Sql("Delete From CuentasCtb Where id_cuentactb = '9C01'; " &
            "Insert Into CuentasCtb (id_empresa, id_cuentactb, id_mayor, nombre, nivel, afectable, baja) Values ('01', '9C01', '9C01', 'CAJA COMUN', 1, 'SI', 'NO')")
    End Sub

    <Test>
    Public Sub LaBusquedaDeCuentaEncuentraONo()
        Assert.That(TraeNomCuentaCtb("01", "9C01"), [Is].EqualTo("CAJA COMUN"))
        ' A missing account gives the text "No Existe" rather than an empty name.
        Assert.That(TraeNomCuentaCtb("01", "9C99"), [Is].EqualTo("No Existe"))
        ' DatosCuentaCtb returns True and fills NomCuenta, Afe and Baja from the row.
        Assert.That(DatosCuentaCtb("01", "9C01"), [Is].True)
        Assert.That({NomCuenta, Afe, Baja}, [Is].EqualTo({"CAJA COMUN", "SI", "NO"}))
        Assert.That(DatosCuentaCtb("01", "9C99"), [Is].False)
    End Sub

    <Test>
    Public Sub NombresDeMes()
        ' pubMesCorto takes the month as text "01"; pubMesLargo and NumeroToLetra take a number.
        Assert.That(pubMesCorto("01"), [Is].EqualTo("Ene"))
        Assert.That(pubMesLargo(9), [Is].EqualTo("Septiembre"))
        Assert.That(NombreMes(12), [Is].EqualTo("Diciembre"))
    End Sub

    <Test>
    Public Sub ImporteConLetra()
        Assert.That(NumeroToLetra(1234), [Is].EqualTo("MIL DOSCIENTOS TREINTA Y CUATRO"))
        ' 21.75 gives "VEINTIUN": only the whole part is expected in the text.
        Assert.That(NumeroToLetra(21.75), [Is].EqualTo("VEINTIUN"))
        ' 2500100 splits into 2 million, 500 thousand and 100: "DOS MILLONES QUINIENTOS MIL CIEN".
        Assert.That(NumeroToLetra(2500100), [Is].EqualTo("DOS MILLONES QUINIENTOS MIL CIEN"))
    End Sub

    <Test>
    Public Sub ElSupervisorRechazaUnaContraseñaEquivocada()
        Dim F As New frmSupervisor
        F.Show()
        F.txtPermisoAutorizacion.Text = "ELIMINAR_POLIZA_CAPTURA"
        F.txtUsuario.Text = "ADMIN"
        F.txtPassword.Text = "otra"
        F.CmdAceptar.PerformClick()
        ' A wrong password leaves Supervisor at "NO" and shows the "incorrectos" message.
        Assert.That(Supervisor, [Is].EqualTo("NO"))
        Assert.That(Dialogos.Mensajes.Any(Function(m) m.Contains("incorrectos")), [Is].True)
        F.txtPassword.Text = "admin"
        ' The same form accepts a retry; the right password sets Supervisor to "SI".
        F.CmdAceptar.PerformClick()
        Assert.That(Supervisor, [Is].EqualTo("SI"))
        F.Dispose()
    End Sub

    <Test>
    Public Sub ElSelectorDeCuentasDejaLaCuentaElegida()
        Dim F As New FrmSelCuentaContable
        F.Show()
        F.txtFiltro.Text = "CAJA COMUN"
        F.cmdRefrescar.PerformClick()
        ' The filter on the name finds the one account 9C01.
        Assert.That(F.Grid.Rows.Count, [Is].EqualTo(1))
        F.cmdAceptar.PerformClick()
        Assert.That(NumCuentaContable, [Is].EqualTo("9C01"))
    End Sub

    '##### Mono: a message box in a LostFocus handler #####

    'Runs the program's start (its Startup event) once and, for the test, gives the thread the program's main
    'window as Application.Run does, so a message box has its owner and hands the focus back to it when it closes.
    Private Shared Function ComoElPrograma() As Object
        ' Static keeps Iniciado across calls, so the Startup event runs once per test run.
        Static Iniciado As Boolean
        If Not Iniciado Then Evento(Global.elraVia.My.MyProject.Application, "MyApplication_Startup", New ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)({})))
        Iniciado = True
        Dim Hilo As Object = GetType(Form).Assembly.GetType("System.Windows.Forms.Application+MWFThread").GetProperty("Current").GetValue(Nothing)
        ' The caller must set Context back to Nothing afterwards, as both tests do in Finally.
        Hilo.GetType().GetProperty("Context").SetValue(Hilo, New ApplicationContext(Principal))
        Return Hilo
    End Function

    'The user leaves Campo for the next field; a message that comes back a third time stops the check (as the
    'pointer over Cancelar does) so that the test ends. Returns the messages shown.
    Private Shared Function SaleDelCampo(Campo As Control, Texto As String) As List(Of String)
        Campo.Focus()
        ' Pending messages are run and Idle raised so the focus has truly reached Campo before its
        ' text changes.
        Application.DoEvents()
        Application.RaiseIdle(EventArgs.Empty)
        Campo.Text = Texto
        Dim Tope As New Timer With {.Interval = 20}
        ' Every 20 ms the timer checks the count; at three messages it sets BtnCancelar, which
        ' ends the repeated checks.
        AddHandler Tope.Tick, Sub() BtnCancelar = BtnCancelar Or Dialogos.Mensajes.Count >= 3
        Tope.Start()
        ' Moving to the next control is what raises Campo's LostFocus.
        Campo.FindForm().SelectNextControl(Campo, True, True, True, True)
        Dim Fin As Date = Now.AddSeconds(2)
        ' Two seconds of message pumping let the message box show, close and hand the focus back.
        Do While Now < Fin
            Application.DoEvents()
        Loop
        Tope.Dispose()
        ' Reset so later focus checks run normally.
        BtnCancelar = False
        Return Dialogos.Mensajes.ToList()
    End Function

    <Test>
    Public Sub UnMensajeDeLostFocusSaleUnaVezYElFocoVuelveAlCampo()
        Sesion()
        Dim Hilo As Object = ComoElPrograma()
        ' A window manager is started so focus returns as in the running program; the pause lets
        ' it come up, and Finally kills it.
        Dim Gestor As Process = Process.Start("openbox")
        Threading.Thread.Sleep(1000)
        Try
            Sql("Delete From CuentasCtb Where id_cuentactb Like '9C01.%' Or id_cuentactb = '9C02'; " &
                "Insert Into CuentasCtb (id_empresa, id_cuentactb, id_mayor, nombre, nivel, afectable, baja) Values ('01', '9C01.01', '9C01', 'CAJA UNO', 2, 'SI', 'NO'), ('01', '9C02', '9C02', 'BANCOS', 1, 'NO', 'NO')")
            Dim F = Abrir("frmAbcCuentasContables")
            Clic(F, "cmdNuevo")
            Dim Campo = C(Of TextBox)(F, "txtCuentaContable")
            ' Exactly one message and the focus back on the field.
            Assert.That(SaleDelCampo(Campo, "9C01.01"), [Is].EqualTo({"La Cuenta Contable ya Existe: La Cuenta Contable : 9C01.01 ya Existe."}))
            Assert.That(F.ActiveControl, [Is].SameAs(Campo))
            CerrarHijos()

            Dialogos.Iniciar()
            Dim A = Abrir("frmAbcAfeContable")
            Clic(A, "cmdNuevo")
            Dim Cuenta = C(Of TextBox)(A, "Txt_Cuenta")
            Assert.That(SaleDelCampo(Cuenta, "9C02"), [Is].EqualTo({"Cuenta no Afectable.: La cuenta digitada, no es un nivel afectable. "}))
            Assert.That(A.ActiveControl, [Is].SameAs(Cuenta))
            CerrarHijos()

            Dim Det As New frmCtbPolizaDet
            ' Action and company are set before Show so the form loads in add mode for company 01.
            Det.TxtAccion.Text = "ALTA" : Det.TxtEmpresa.Text = "01"
            Det.Show()
            Det.TxtCuentaContable.Text = "9C01.01"
            Dialogos.Iniciar()
            Assert.That(SaleDelCampo(Det.TxtDebe, "abc"), [Is].EqualTo({"Campo no es Numérico.: El importe introducido en el Haber no es numerico."}))
            Assert.That(Det.ActiveControl, [Is].SameAs(Det.TxtDebe))
            Det.Dispose()
        Finally
            ' Clearing Context undoes ComoElPrograma, even when an assertion fails.
            Hilo.GetType().GetProperty("Context").SetValue(Hilo, Nothing)
            CerrarHijos()
            Gestor.Kill()
        End Try
    End Sub

    'Under Mono a form finalized while still in its owner's windows does window work on the finalizer thread.
    <Test>
    Public Sub LosDialogosCerradosSinDisponerNoTerminanElPrograma()
        Sesion()
        Dim Hilo As Object = ComoElPrograma()
        Dim Reloj As New Timer With {.Interval = 100}
        AddHandler Reloj.Tick, Sub()
                                   ' Every 100 ms each open modal dialog except message boxes is
                                   ' closed; the list is copied first because closing changes
                                   ' OpenForms.
                                   For Each Dialogo As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso f.GetType().Name <> "MessageBoxForm").ToList()
                                       ' A path that does not exist makes frmCrearCatalogoXml
                                       ' report an error instead of writing a file.
                                       If TypeOf Dialogo Is frmCrearCatalogoXml Then C(Of TextBox)(Dialogo, "TxtRutaDestino").Text = "/no/existe" : Clic(Dialogo, "CmdAceptar")
                                       Dialogo.Close()
                                   Next
                               End Sub
        Try
            Reloj.Start()
            Dim F = Abrir("frmAbcCuentasContables")
            For Vez As Integer = 1 To 3
                Clic(F, "BtnCatalogoAlSat")
                ' The dialogs are shown and never disposed, the case the test is about.
                Call New frmSupervisor().ShowDialog()
                Call New FrmSelCuentaContable().ShowDialog()
            Next
            Reloj.Stop()
            Assert.That(Hubo("El directorio especificado no existe"), [Is].True)
            For Vez As Integer = 1 To 2
                ' Two rounds of collection, finalizers and message pumping let the finalizers of
                ' the undisposed dialogs run.
                GC.Collect()
                GC.WaitForPendingFinalizers()
                Application.DoEvents()
            Next
            ' The program's main window and the screen must still be showing.
            Assert.That(Principal.Visible AndAlso F.Visible, [Is].True)
        Finally
            Reloj.Dispose()
            Hilo.GetType().GetProperty("Context").SetValue(Hilo, Nothing)
            CerrarHijos()
        End Try
    End Sub

End Class
