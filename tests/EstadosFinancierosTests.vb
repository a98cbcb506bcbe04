Imports elraVia

'Financial statements (EDOS FINANCIEROS) of company 01: a layout built through its screens and run
'on March balances of the current year (accounts 9E..), the cash-flow budget of 2040, and deleting
'a concept with its accounts.
<TestFixture>
Public Class EstadosFinancierosTests
    Inherits PolizasBase

    ''' <summary>
    ''' Every layout row the tests create uses this name, so Iniciar can delete them by name.
    ''' </summary>
    Private Const Layout As String = "ESTADO DE PRUEBA 9E"

    <SetUp>
    Public Sub Iniciar()
        Preparar()
        Glb_Id_Empresa = "01"
        ' Account links go first, then concepts, then the layout, then balances and accounts. This
        ' order means no table still points at a row already removed.
        Sql("Delete From eeff.ReportesCtasCtb Where id_cuentactb Like '9E%'")
        Sql("Delete From eeff.ReporteConceptosCtb Where id_reportecontable In (Select id_reportecontable From eeff.ReportesCtb Where reportecontable = @N)", "@N", Layout)
        Sql("Delete From eeff.ReportesCtb Where reportecontable = @N", "@N", Layout)
        Sql("Delete From CtbSaldos Where id_empresa = '01' And id_cuentactb Like '9E%'")
        Sql("Delete From CuentasCtb Where id_empresa = '01' And id_cuentactb Like '9E%'")
        ' Each entry reads code|name|nature. All three are level-1 postable accounts, each its own
        ' id_mayor.
        For Each Cuenta In {"9E01|CAJA 9E|DEUDORA", "9E02|BANCOS 9E|DEUDORA", "9E03|VENTAS 9E|ACREEDORA"}
            Dim C() As String = Cuenta.Split("|"c)
            Sql("Insert Into CuentasCtb (id_empresa, id_cuentactb, id_mayor, nombre, nivel, naturaleza, afectable) Values ('01', @C, @C, @N, 1, @Nat, 'SI')",
                "@C", C(0), "@N", C(1), "@Nat", C(2))
        Next
    End Sub

    'The layout, its concepts and their accounts, entered through FrmAbcEdosFinancieros and its two dialogs.
    Private Function NuevoLayout(ByVal ParamArray Conceptos() As String) As String
        Dim F As New FrmAbcEdosFinancieros
        F.Show()
        Clic(F, "cmdNuevo")
        F.TxtRepCont.Text = Layout
        Clic(F, "CmdAceptar")
        F.Close()
        ' Only an active layout (estatus = 1) with this name counts as created; IsNotNull fails
        ' with the messages shown.
        Dim Id As String = Valor("Select id_reportecontable From eeff.ReportesCtb Where reportecontable = @N And estatus = 1", "@N", Layout)
        Assert.IsNotNull(Id, String.Join(" | ", Dialogos.Mensajes))
        For Each Texto In Conceptos
            Dim Partes() As String = Texto.Split("|"c)
            Dim C As New FrmAbcEdosFinConceptos
            ' The layout id is set before Show, so the concept dialog is tied to this layout.
            C.TxtReporteID.Text = Id
            C.Show()
            C.TxtConRepCont.Text = Partes(0)
            C.CboOperacion.SelectedIndex = 0
            C.CboOrden.Text = "1"
            Clic(C, "CmdAceptar")
            C.Close()
            ' The new concept's id is read back by layout and name, to tie the account dialog to
            ' it.
            Dim Concepto As String = Valor("Select id_conceptoctb From eeff.ReporteConceptosCtb Where id_reportecontable = @R And conceptoctb = @N", "@R", Id, "@N", Partes(0))
            Dim Ctas As New FrmAbcEdosFinancierosCtas
            Ctas.TxtReporteID.Text = Id
            Ctas.TxtIDconcepto.Text = Concepto
            Ctas.Show()
            For Each Cuenta In Partes.Skip(1)
                ' Each account is entered with its code and looked-up name, and cmdNuevo adds it.
                ' A repeated code goes through the same path.
                Ctas.TxtCuentaInicial.Text = Cuenta
                Ctas.TxtNombreCuentaInicial.Text = TraeNomCuentaCtb("01", Cuenta)
                Clic(Ctas, "cmdNuevo")
            Next
            Ctas.Close()
        Next
        Return Id
    End Function

    <Test>
    Public Sub UnEstadoDaACadaConceptoLaSumaDeSusCuentasDelMes()
        Dim Id As String = NuevoLayout("EFECTIVO 9E|9E01|9E02", "VENTAS 9E|9E03")
        ' Three links: two accounts for EFECTIVO 9E and one for VENTAS 9E.
        Assert.AreEqual(3, CInt(Valor("Select Count(*) From eeff.ReportesCtasCtb Where id_reportectb = @R", "@R", Id)), String.Join(" | ", Dialogos.Mensajes))
        'March: cash +100 -30, bank +50, sales credited 200; February moves that March must not count.
        Sql("Insert Into CtbSaldos (id_empresa, id_sucursal, id_cuentactb, ejercicio, debe_feb, debe_mar, haber_mar) Values " &
            "('01', '001', '9E01', @A, 999, 100, 30), ('01', '001', '9E02', @A, 0, 50, 0), ('01', '001', '9E03', @A, 0, 0, 200)", "@A", Year(Now))

        Dim F As New FrmRptEEFF
        F.Show()
        F.CboReporte.SelectedValue = Id
        ' The balances use Year(Now), so the figures appear only if the first ejercicio item is
        ' the current year. Index 2 of CboMes is March.
        F.CboEjercicio.SelectedIndex = 0
        F.CboMes.SelectedIndex = 2
        F.CboPeriodos.SelectedIndex = 0
        F.ChkReprocesar.Checked = False
        Clic(F, "cmdGenerar")
        Dim Cifras = F.Grid.Rows.Cast(Of DataGridViewRow).ToDictionary(Function(r) CStr(r.Cells("ColConcepto").Value), Function(r) CDec(r.Cells("ColPer0").Value))
        F.Close()
        ' EFECTIVO 9E is 100 − 30 on cash plus 50 on bank = 120. VENTAS 9E is its 200 credit,
        ' shown as a positive figure.
        Assert.AreEqual(120D, Cifras("EFECTIVO 9E"), String.Join(" | ", Dialogos.Mensajes))
        Assert.AreEqual(200D, Cifras("VENTAS 9E"))
    End Sub

    <Test>
    Public Sub UnaCuentaRepetidaNoEntraDosVecesAlConcepto()
        Dim Id As String = NuevoLayout("EFECTIVO 9E|9E01|9E01")
        ' The second 9E01 is refused: one link remains and the refusal is reported.
        Assert.AreEqual(1, CInt(Valor("Select Count(*) From eeff.ReportesCtasCtb Where id_reportectb = @R", "@R", Id)))
        Assert.IsTrue(Dialogos.Mensajes.Any(Function(m) m.Contains("no ha podido agregarse")))
    End Sub

    <Test>
    Public Sub AceptarEnLosConceptosDeUnEstadoCierraSuPestana()
        NuevoLayout("EFECTIVO 9E|9E01")
        Dim F As New FrmAbcEdosFinancieros
        F.Show()
        Clic(F, "cmdRefrescar")
        Dim Fila As DataGridViewRow = F.Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("Colrepcontable").Value) = Layout)
        F.Grid.CurrentCell = Fila.Cells("ColNumConceptos")
        ' Clicking the concept-count cell opens TabConceptos. After Aceptar, looking that tab up
        ' by key must return Nothing.
        Evento(F, "Grid_CellContentClick", New DataGridViewCellEventArgs(Fila.Cells("ColNumConceptos").ColumnIndex, Fila.Index))
        Assert.IsNotNull(F.SSTab.TabPages("TabConceptos"))
        Clic(F, "CmdAceptar")
        Dim Pestana As TabPage = F.SSTab.TabPages("TabConceptos")
        F.Close()
        Assert.IsNull(Pestana, String.Join(" | ", Dialogos.Mensajes))
    End Sub

    <Test>
    Public Sub EliminarUnConceptoQuitaSusCuentas()
        Dim Id As String = NuevoLayout("EFECTIVO 9E|9E01|9E02", "VENTAS 9E|9E03")
        Dim C As New FrmAbcEdosFinConceptos
        C.TxtReporteID.Text = Id
        C.Show()
        Dim Fila As DataGridViewRow = C.Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("Colconrepctb").Value) = "EFECTIVO 9E")
        C.Grid.CurrentCell = Fila.Cells(0)
        ' CmdCancela with a row of EFECTIVO 9E selected deletes that concept. 9E01 and 9E02 must
        ' go with it, leaving only 9E03.
        Clic(C, "CmdCancela")
        C.Close()
        Assert.AreEqual(0, CInt(Valor("Select Count(*) From eeff.ReporteConceptosCtb Where id_reportecontable = @R And conceptoctb = 'EFECTIVO 9E'", "@R", Id)))
        Assert.AreEqual("9E03", Valor("Select string_agg(id_cuentactb, ',') From eeff.ReportesCtasCtb Where id_reportectb = @R", "@R", Id))
    End Sub

    <Test>
    Public Sub ElPresupuestoDeFlujoGuardaMuestraYActualizaUnMes()
        ' Detail rows are removed before their 2040 headers. The income concept is recreated
        ' through its own screen.
        Sql("Delete From eeff.FlujoPresupuestoDet Where movimiento In (Select movimiento From eeff.FlujoPresupuesto Where id_empresa = '01' And ejercicio = 2040)")
        Sql("Delete From eeff.FlujoPresupuesto Where id_empresa = '01' And ejercicio = 2040")
        Sql("Delete From eeff.Flujo_Rpt_Conceptos Where id_empresa = '01' And concepto = 'COBRANZA 9E'")
        Dim Conceptos As New eeff_RptFlujoConceptos
        Conceptos.Show()
        Clic(Conceptos, "cmdNuevo")
        Conceptos.TxtConcepto.Text = "COBRANZA 9E"
        Conceptos.rbtnIngresos.Checked = True
        Clic(Conceptos, "CmdAceptar")
        Conceptos.Close()

        Dim F As New eeff_PresupuestoFlujo
        F.Show()
        Clic(F, "cmdNuevo")
        F.CboEjercicio.Text = "2040"
        Clic(F, "CmdAceptar")
        Dim Movimiento As String = F.txtMovimiento.Text
        ' A newly saved budget starts in CAPTURA status.
        Assert.AreEqual("CAPTURA", DameEstatusPresupuestoFlujo(Movimiento), String.Join(" | ", Dialogos.Mensajes))
        Dim Fila As DataGridViewRow = F.GridIngresosDet.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("Concepto").Value) = "COBRANZA 9E")
        F.GridIngresosDet.CurrentCell = Fila.Cells("Mar")
        Fila.Cells("Mar").Value = "1500"
        Dim Celda As New DataGridViewCellEventArgs(Fila.Cells("Mar").ColumnIndex, Fila.Index)
        ' Setting Value in code does not raise CellEndEdit, so the private handler is invoked by
        ' reflection to record March's 1500.
        F.GetType().GetMethod("GridIngresosDet_CellEndEdit", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(F, {F.GridIngresosDet, Celda})

        F.CboEjercicioConsulta.Text = "2040"
        ' With consulta year 2040, the grid shows the one 2040 budget, its income 1500 taken from
        ' the March cell.
        Clic(F, "CmdCancela")
        Assert.AreEqual(1, F.GridGral.Rows.Count, String.Join(" | ", Dialogos.Mensajes))
        Assert.AreEqual(1500D, CDec(F.GridGral.Rows(0).Cells("ColIngresos").Value))
        F.GridGral.CurrentCell = F.GridGral.Rows(0).Cells(0)
        Clic(F, "cmdActualizar")
        Assert.AreEqual("ACTUALIZADO", DameEstatusPresupuestoFlujo(Movimiento))
        ' After Actualizar the status is no longer CAPTURA, so Modificar is refused with a
        ' message.
        Clic(F, "cmdModificar")
        F.Close()
        Assert.IsTrue(Dialogos.Mensajes.Any(Function(m) m.Contains("No Presenta un Estatus de Captura")))
    End Sub

End Class
