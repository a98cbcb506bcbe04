' Tests of login, the side menu, company switching, password change and report download. Each test
' drives the real login form through Entrar, then checks the main window, its MDI children, the
' program's globals and the database. The main and login windows are default instances, so they
' persist from one test to the next. A test that changes the company or replaces the main window
' puts it back before it ends. Writes use the program's connection; Valor reads on a separate one.
Imports elraVia

'The program's start: login against Gob_Usuarios, the side menu built from the profile's rows and the company switch.
<TestFixture>
Public Class InicioTests

    <SetUp>
    Public Sub Iniciar()
        ' Each test starts with Glb_Usuario empty, so the rejected-login test can show that no
        ' login filled it.
        Dialogos.Iniciar()
        Glb_Usuario = ""
    End Sub

    <Test>
    Public Sub ElUsuarioEntraYVeElMenuDeSuPerfil()
        Entrar("ADMIN", "admin")
        Assert.That(Glb_Usuario, [Is].EqualTo("ADMIN"))
        Assert.That(Principal.Visible, [Is].True)
        Dim Grupos() As String = {"panelGeneralSubMenu", "panelOperacionesSubMenu", "panelReportesSubMenu",
                                  "panelUtileriasSubMenu", "panelContaSubMenu", "panelEdosFinancieros"}
        ' Single() fails the test if any of the six panels is missing or found twice.
        Dim Paneles = Grupos.Select(Function(n) Principal.Controls.Find(n, True).Single()).ToList()
        ' There is one button per access row of the profile, spread over the six panels. An extra
        ' or dropped button breaks the equality.
        Assert.That(Paneles.Sum(Function(p) p.Controls.OfType(Of Button).Count()), [Is].EqualTo(Glb_dtAccesos_Perfil.Rows.Count))
        ' Menu buttons are named after the form they open, so ContainsKey checks that the form
        ' landed in the right panel: index 0 is panelGeneralSubMenu and index 5 is
        ' panelEdosFinancieros.
        Assert.That(Paneles(0).Controls.ContainsKey("frmAbcCuentasContables"), [Is].True)
        Assert.That(Paneles(5).Controls.ContainsKey("FrmRptEEFF"), [Is].True)
        Assert.That(Principal.CboEmpresas.Text, [Is].EqualTo("01"))
        Assert.That(GLb_NombreEmpresa, [Is].EqualTo("EMPRESA DEMO"))
    End Sub

    <Test>
    Public Sub UnBotonDelMenuAbreSuPantallaYCambiarDeEmpresaLaCierra()
        ' Company 02 must exist before the combo can switch to it; On Conflict Do Nothing lets
        ' repeated runs reuse the row.
        TraeTabla("Insert Into Empresas (id_empresa, nombre, rfc) Values ('02', 'SEGUNDA EMPRESA', 'SEM020202AB2') On Conflict Do Nothing")
        Entrar("ADMIN", "admin")
        Carga_dtEmpresas()
        ' The item is added only when the reload did not list it, so setting Text to "02" has an
        ' item to select.
        If Not Principal.CboEmpresas.Items.Contains("02") Then Principal.CboEmpresas.Items.Add("02")
        ' PerformClick does nothing on a button that can't be selected, so the General group
        ' button is clicked before the button inside its panel.
        Principal.Controls.Find("btnGeneral", True).OfType(Of Button).Single().PerformClick()
        Dim Boton As Button = Principal.Controls.Find("frmAbcCentrosCostoConta", True).OfType(Of Button).Single()
        Boton.PerformClick()
        Application.DoEvents()
        Assert.That(Principal.MdiChildren.Select(Function(f) f.Name), Has.Member("frmAbcCentrosCostoConta"))
        ' Changing the combo text is what switches the company: Glb_Id_Empresa and
        ' GLb_NombreEmpresa follow, and every open child is closed.
        Principal.CboEmpresas.Text = "02"
        Application.DoEvents()
        Assert.That(Glb_Id_Empresa, [Is].EqualTo("02"))
        Assert.That(GLb_NombreEmpresa, [Is].EqualTo("SEGUNDA EMPRESA"))
        Assert.That(Principal.MdiChildren, [Is].Empty)
        ' Later tests expect company 01 on the shared main window.
        Principal.CboEmpresas.Text = "01"
    End Sub

    <Test>
    Public Sub CadaPantallaDelMenuAbreSinErrores()
        Entrar("ADMIN", "admin")
        Dim Fallas As New List(Of String)
        For Each Fila As DataRow In Glb_dtAccesos_Perfil.Rows
            ' Messages are cleared per row, so a failure is charged only to the form that produced
            ' it.
            Dialogos.Mensajes.Clear()
            Try
                lF_oFormulario(Fila("forma"))
                Application.DoEvents()
                ' Any message starting with "Error" counts as a failure, even when no exception
                ' escaped.
                If Dialogos.Mensajes.Any(Function(m) m.StartsWith("Error")) Then Fallas.Add(Fila("forma") & ": " & String.Join(" / ", Dialogos.Mensajes))
            Catch ex As Exception
                Fallas.Add(Fila("forma") & ": " & ex.Message)
            End Try
            ' Children are closed so each form opens fresh and none stays open into the next row.
            For Each Hijo As Form In Principal.MdiChildren
                Hijo.Close()
            Next
        Next
        ' Failures are collected rather than asserted one by one, so a single run reports every
        ' broken screen.
        Assert.That(Fallas, [Is].Empty)
    End Sub

    <Test>
    Public Sub CambiarLaContraseñaTerminaElCicloDeInicio()
        ' The user is recreated with password temp and cambiar_password 1, the state in which the
        ' program asks for a new password.
        Sql("Delete From Gob_Usuarios Where usuario = 'NUEVO'")
        Sql("Insert Into Gob_Usuarios (usuario, nombre, password, id_perfil, id_empresa, id_sucursal, cambiar_password) Values ('NUEVO', 'USUARIO NUEVO', 'temp', 1, '01', '001', 1)")
        ' The globals are set as a login would set them, without going through the login form.
        Glb_Usuario = "NUEVO" : Glb_iCambiar_pass = 1
        Dim Cambio As New frmCambiarContraseña
        Cambio.Show()
        Cambio.txtPassword.Text = "temp"
        ' Confirmation "otra" differs from "nueva1", so the first click must leave the flag at 1.
        Cambio.TxtNueva.Text = "nueva1" : Cambio.TxtConfirmar.Text = "otra"
        Cambio.CmdAceptar.PerformClick()
        Assert.That(Glb_iCambiar_pass, [Is].EqualTo(1))
        Cambio.TxtConfirmar.Text = "nueva1"
        Cambio.CmdAceptar.PerformClick()
        Assert.That(Glb_iCambiar_pass, [Is].EqualTo(0))
        ' The new password is read back from the table exactly as typed.
        Assert.That(Valor("Select password From Gob_Usuarios Where usuario = 'NUEVO'"), [Is].EqualTo("nueva1"))
        Assert.That(Valor("Select cambiar_password From Gob_Usuarios Where usuario = 'NUEVO'"), [Is].EqualTo(0))
        Cambio.Dispose()
    End Sub

    <Test>
    Public Sub ElDialogoDeCambioDeContraseñaQuedaSobreLaVentanaDeInicio()
        Sql("Delete From Gob_Usuarios Where usuario = 'NUEVO'")
        Sql("Insert Into Gob_Usuarios (usuario, nombre, password, id_perfil, id_empresa, id_sucursal, cambiar_password) Values ('NUEVO', 'USUARIO NUEVO', 'temp', 1, '01', '001', 1)")
        Dim Encima As New List(Of Form)
        ' The tick runs inside the message loop entered by Entrar's login click. This lets the
        ' test handle the password dialog while that click has not yet returned.
        Dim Reloj As New Timer With {.Interval = 50}
        AddHandler Reloj.Tick, Sub()
                                   Dim Cambio As frmCambiarContraseña = Application.OpenForms.OfType(Of frmCambiarContraseña).FirstOrDefault()
                                   If Cambio Is Nothing OrElse Not Cambio.Visible Then Exit Sub
                                   Reloj.Stop()
                                   ' Any other visible TopMost form counts as sitting above the
                                   ' dialog, and the assertion below requires none.
                                   Encima.AddRange(Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso f.TopMost AndAlso f IsNot Cambio))
                                   Cambio.TxtNueva.Text = "nueva1" : Cambio.TxtConfirmar.Text = "nueva1"
                                   Cambio.CmdAceptar.PerformClick()
                               End Sub
        ' Dropping the default main window makes the login create a new one for this user. The end
        ' of the test drops it again so later tests get a fresh one.
        Global.elraVia.My.MyProject.Forms.MdiPrincipal = Nothing
        Reloj.Start()
        Entrar("NUEVO", "temp")
        ' The timer is disposed even if it never found the dialog.
        Reloj.Dispose()
        Assert.That(Encima, [Is].Empty)
        Assert.That(Valor("Select cambiar_password From Gob_Usuarios Where usuario = 'NUEVO'"), [Is].EqualTo(0))
        Global.elraVia.My.MyProject.Forms.MdiPrincipal = Nothing
    End Sub

    <Test>
    Public Sub SincronizarReportesCopiaLosArchivosDelOrigen()
        Dim Origen As String = Global.elraVia.My.MySettings.Default.RutaReportesOrigen
        IO.Directory.CreateDirectory(IO.Path.Combine(Origen, "elraVia"))
        ' One file goes into a subfolder and one into the root, so the copy must walk
        ' subdirectories.
        IO.File.WriteAllText(IO.Path.Combine(Origen, "elraVia", "rptPrueba.rpt"), "reporte")
        IO.File.WriteAllText(IO.Path.Combine(Origen, "rptOtro.rpt"), "otro")
        Dim Destino As String = IO.Path.Combine(IO.Path.GetTempPath(), "elravia-reportes")
        Dim Descarga As New frmDescargarReportes
        Descarga.Show()
        Descarga.lblopcion.Text = "Reporte" : Descarga.txtDestino.Text = Destino
        Descarga.CmdDescargar.PerformClick()
        Assert.That(IO.File.ReadAllText(IO.Path.Combine(Destino, "elraVia", "rptPrueba.rpt")), [Is].EqualTo("reporte"))
        Assert.That(IO.File.ReadAllText(IO.Path.Combine(Destino, "rptOtro.rpt")), [Is].EqualTo("otro"))
        ' The expected count covers every file under the origin, including ones left there before
        ' the test.
        Assert.That(Dialogos.Mensajes, Has.Some.Contains(IO.Directory.GetFiles(Origen, "*", IO.SearchOption.AllDirectories).Length & " archivo(s) de Reporte copiados"))
        Descarga.Close()
        ' Only the two test files are removed; the subfolder stays.
        IO.File.Delete(IO.Path.Combine(Origen, "elraVia", "rptPrueba.rpt"))
        IO.File.Delete(IO.Path.Combine(Origen, "rptOtro.rpt"))
    End Sub

    <Test>
    Public Sub UnaContraseñaEquivocadaSeRechaza()
        Entrar("ADMIN", "otra")
        Assert.That(Glb_Usuario, [Is].EqualTo(""))
        Assert.That(Dialogos.Mensajes.Any(Function(m) m.Contains("incorrectos")), [Is].True)
    End Sub

End Class
