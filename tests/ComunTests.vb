Imports elraVia

'The shared look-ups and dialogs that many screens call.
<TestFixture>
Public Class ComunTests

    <SetUp>
    Public Sub Iniciar()
        Dialogos.Iniciar()
        Glb_Id_Empresa = "01"
        Sql("Delete From CuentasCtb Where id_cuentactb = '9C01'; " &
            "Insert Into CuentasCtb (id_empresa, id_cuentactb, id_mayor, nombre, nivel, afectable, baja) Values ('01', '9C01', '9C01', 'CAJA COMUN', 1, 'SI', 'NO')")
    End Sub

    <Test>
    Public Sub LaBusquedaDeCuentaEncuentraONo()
        Assert.That(TraeNomCuentaCtb("01", "9C01"), [Is].EqualTo("CAJA COMUN"))
        Assert.That(TraeNomCuentaCtb("01", "9C99"), [Is].EqualTo("No Existe"))
        Assert.That(DatosCuentaCtb("01", "9C01"), [Is].True)
        Assert.That({NomCuenta, Afe, Baja}, [Is].EqualTo({"CAJA COMUN", "SI", "NO"}))
        Assert.That(DatosCuentaCtb("01", "9C99"), [Is].False)
    End Sub

    <Test>
    Public Sub NombresDeMes()
        Assert.That(pubMesCorto("01"), [Is].EqualTo("Ene"))
        Assert.That(pubMesLargo(9), [Is].EqualTo("Septiembre"))
        Assert.That(NombreMes(12), [Is].EqualTo("Diciembre"))
    End Sub

    <Test>
    Public Sub ImporteConLetra()
        Assert.That(NumeroToLetra(1234), [Is].EqualTo("MIL DOSCIENTOS TREINTA Y CUATRO"))
        Assert.That(NumeroToLetra(21.75), [Is].EqualTo("VEINTIUN"))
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
        Assert.That(Supervisor, [Is].EqualTo("NO"))
        Assert.That(Dialogos.Mensajes.Any(Function(m) m.Contains("incorrectos")), [Is].True)
        F.txtPassword.Text = "admin"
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
        Assert.That(F.Grid.Rows.Count, [Is].EqualTo(1))
        F.cmdAceptar.PerformClick()
        Assert.That(NumCuentaContable, [Is].EqualTo("9C01"))
    End Sub

End Class
