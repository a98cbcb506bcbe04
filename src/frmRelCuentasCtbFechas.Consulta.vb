'Relation of accounts between two dates: for every account of the range (all levels) its balance
'before the first date, the debits and credits posted between the dates and the closing balance,
'shown as debit or credit by the account's nature. Det opens the entry lines of a postable account.
Partial Public Class frmRelCuentasCtbFechas

    Private Sub frmRelCuentasCtbFechas_Inicio(sender As Object, e As EventArgs) Handles MyBase.Load
        pubRellenarCboEmpresas(CboEmpresaConsulta, False)
        ' The default period is the current month so far: on the 17th it runs from the 1st to the
        ' 17th.
        dpFechaIni.Value = DateSerial(Year(Today), Month(Today), 1)
        dpFechaFin.Value = Today
    End Sub

    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        ' Only the date parts are compared, so equal days with different times are accepted.
        If dpFechaFin.Value.Date < dpFechaIni.Value.Date Then
            MsgBox("La fecha inicial es mayor a la fecha final, verifica periodo a consultar", MsgBoxStyle.Critical, "Periodo de Consulta Incorrecto")
            Exit Sub
        End If
        'The balance at the first date: the year's opening balance plus the year's lines before it.
        'Lines are posted to postable accounts, so a summary account sums those under its code.
        Dim Sql As String = " Select C.id_cuentactb, C.nombre, C.naturaleza, C.afectable," &
            " Coalesce((Select Sum(S.saldo_ant) From CtbSaldos S Where S.id_empresa = C.id_empresa And S.id_cuentactb = C.id_cuentactb And S.ejercicio = @Ejercicio), 0)" &
            " + Coalesce((Select Sum(PD.debe - PD.haber) From PolizasDet PD Where PD.id_empresa = C.id_empresa And PD.id_cuentactb Like RTrim(C.id_cuentactb) + '%'" &
            " And PD.fecha >= @InicioAnio And PD.fecha < @FechaIni), 0) As SaldoAnt," &
            " Coalesce((Select Sum(PD.debe) From PolizasDet PD Where PD.id_empresa = C.id_empresa And PD.id_cuentactb Like RTrim(C.id_cuentactb) + '%'" &
            " And PD.fecha >= @FechaIni And PD.fecha < @FechaSig), 0) As Debe," &
            " Coalesce((Select Sum(PD.haber) From PolizasDet PD Where PD.id_empresa = C.id_empresa And PD.id_cuentactb Like RTrim(C.id_cuentactb) + '%'" &
            " And PD.fecha >= @FechaIni And PD.fecha < @FechaSig), 0) As Haber" &
            " From CuentasCtb C Where C.id_empresa = @Empresa"
        ' Each limit is added only when its box has text, so an empty box leaves that end of the
        ' range open.
        If Trim(TxtCuentaInicial.Text) <> "" Then Sql &= " And C.id_cuentactb >= @CtaIni"
        If Trim(TxtCuentaFinal.Text) <> "" Then Sql &= " And C.id_cuentactb <= @CtaFin"
        Sql &= " Order By C.id_cuentactb"
        ' Parameters go as name/value pairs. The opening year comes from the first date: for 15/12
        ' to 10/01, SaldoAnt is that year's saldo_ant plus its lines from 1/1 to 14/12. @FechaSig
        ' is the day after the last date, so fecha < @FechaSig takes the whole last day. The final
        ' account is padded with 9s to 20 characters, so a limit of 1105 still takes 110501.
        Dim Tabla As DataTable = TraeTabla(Sql, "@Empresa", Trim(CboEmpresaConsulta.Text), "@Ejercicio", Year(dpFechaIni.Value),
            "@InicioAnio", DateSerial(Year(dpFechaIni.Value), 1, 1), "@FechaIni", dpFechaIni.Value.Date, "@FechaSig", dpFechaFin.Value.Date.AddDays(1),
            "@CtaIni", Trim(TxtCuentaInicial.Text), "@CtaFin", Mid(Trim(TxtCuentaFinal.Text) & "99999999999999999999", 1, 20))
        Grid.Rows.Clear()
        ' Math.Max keeps Maximum at least 1 when no rows come back; the bar counts every row read,
        ' including those skipped below.
        Barra.Maximum = Math.Max(Tabla.Rows.Count, 1)
        Barra.Value = 0
        For Each Fila As DataRow In Tabla.Rows
            ' Signo is 1 when naturaleza starts with D in any case and -1 otherwise, so a credit
            ' account's balance on its own side shows as positive.
            Dim Signo As Integer = If(UCase(Mid(Trim(Fila("naturaleza") & ""), 1, 1)) = "D", 1, -1)
            Dim SaldoAnt As Decimal = Fila("SaldoAnt"), Debe As Decimal = Fila("Debe"), Haber As Decimal = Fila("Haber")
            ' SaldoFin is always debit minus credit: previous 1,000, debits 200 and credits 500
            ' give 700.
            Dim SaldoFin As Decimal = SaldoAnt + Debe - Haber
            Barra.Value += 1
            ' With Chk_SoloSaldo checked, accounts ending at zero are dropped; rows with no
            ' opening balance and no movement are dropped either way.
            If Chk_SoloSaldo.Checked AndAlso SaldoFin = 0 Then Continue For
            If SaldoAnt = 0 AndAlso Debe = 0 AndAlso Haber = 0 Then Continue For
            ' Det appears only on postable accounts. The final balance goes to the debit column
            ' for debit accounts and, sign flipped, to the credit column for the rest: a credit
            ' account with SaldoFin -700 shows 700, one with 300 shows -300. The last cell keeps
            ' afectable for Cmd_Analisis_Click to test.
            Grid.Rows.Add(If(Trim(Fila("afectable") & "") = "SI", "Det", ""), Trim(Fila("id_cuentactb")), Trim(Fila("nombre") & ""),
                          FormatNumber(Signo * SaldoAnt, 2), FormatNumber(Debe, 2), FormatNumber(Haber, 2), FormatNumber(Signo * (Debe - Haber), 2),
                          FormatNumber(If(Signo = 1, SaldoFin, 0), 2), FormatNumber(If(Signo = 1, 0, -SaldoFin), 2), Trim(Fila("afectable") & ""))
        Next
        ' The count in the title is of the rows left after the filters above.
        Me.Text = " Relacion de Cuentas del " & Format(dpFechaIni.Value, "dd/MM/yyyy") & " al " & Format(dpFechaFin.Value, "dd/MM/yyyy") & " (" & Grid.Rows.Count & ")"
    End Sub

    Private Sub Cmd_Analisis_Click(sender As Object, e As EventArgs) Handles Cmd_Analisis.Click
        If Grid.CurrentRow Is Nothing Then Exit Sub
        ' Only postable accounts (afectable SI) carry entry lines, so any other account is
        ' refused.
        If Trim(Grid.CurrentRow.Cells("ColAfectable").Value & "") <> "SI" Then
            MsgBox("La cuenta que deseas analizar debe ser Afectable para contener movimientos, verifica cuenta contable seleccionada", MsgBoxStyle.Exclamation, "Cuenta Contable NO Afectable")
            Exit Sub
        End If
        ' The detail window is placed in the same main window as this one, with the selected
        ' account and the same period.
        Dim Detalle As New frmAnalisisAuxiliarFechas
        Detalle.MdiParent = Me.MdiParent
        Detalle.TxtCuentaInicial.Text = Trim(Grid.CurrentRow.Cells("ColCuentaCtb").Value)
        Detalle.TxtNombreCuentaInicial.Text = Grid.CurrentRow.Cells("ColNombreCuentaCtb").Value
        Detalle.dpFechaIni.Value = dpFechaIni.Value
        Detalle.dpFechaFin.Value = dpFechaFin.Value
        Detalle.Show()
    End Sub

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick
        ' A RowIndex of -1 is the header row, so clicks there are ignored.
        If e.RowIndex >= 0 AndAlso Grid.Columns(e.ColumnIndex).Name = "ColDetalle" Then Cmd_Analisis_Click(sender, e)
    End Sub

    Private Sub BtnBuscaCuenta_Click(sender As Object, e As EventArgs) Handles BtnBuscaCuenta1.Click, BtnBuscaCuenta2.Click
        ' Cleared first; if it is still empty after the selector closes, the boxes are left
        ' unchanged.
        NumCuentaContable = ""
        FrmSelCuentaContable.ShowDialog()
        If Trim(NumCuentaContable) = "" Then Exit Sub
        ' Both buttons share this handler; the sender decides which pair of account and name boxes
        ' is filled.
        Dim Cuenta As TextBox = If(sender Is BtnBuscaCuenta1, TxtCuentaInicial, TxtCuentaFinal)
        Dim Nombre As TextBox = If(sender Is BtnBuscaCuenta1, TxtNombreCuentaInicial, TxtNombreCuentaFinal)
        Cuenta.Text = NumCuentaContable
        Nombre.Text = TraeNomCuentaCtb(Trim(CboEmpresaConsulta.Text), Trim(Cuenta.Text))
    End Sub

    'The report of frmRelCuentasCtb, from the rows on screen, with the dates as its period.
    Private Sub BtnReporte_Click(sender As Object, e As EventArgs) Handles BtnReporte.Click
        ' The report is built from the grid rows, so it carries the filters and the formatted
        ' amounts already on screen.
        If Grid.Rows.Count = 0 Then Exit Sub
        Dim DtRelCuentasCtb As New dsContabilidad.rptRelCuentasCtbDataTable
        For Each Fila As DataGridViewRow In Grid.Rows
            DtRelCuentasCtb.Rows.Add(Fila.Cells("ColCuentaCtb").Value, Fila.Cells("ColNombreCuentaCtb").Value, Fila.Cells("ColSaldoAnterior").Value, Fila.Cells("ColDebeDelMes").Value,
                Fila.Cells("ColHaberDelMes").Value, Fila.Cells("ColMovimientoNeto").Value, Fila.Cells("ColSaldoDeudor").Value, Fila.Cells("ColSaldoAcreedor").Value)
        Next
        Dim Reporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument, FrmR As New FrmReporte
        NombreReporteCrystal = "rptRelCuentasCtb.rpt"
        ' The .rpt is looked up under GlbRutaAccesoReportes, in a folder named after the program's
        ' title.
        Reporte.Load(GlbRutaAccesoReportes & "\" & My.Application.Info.Title & "\" & NombreReporteCrystal)
        Reporte.SetDataSource(DtRelCuentasCtb)
        ' Periodo is given as a quoted Crystal string literal so it prints as plain text.
        Reporte.DataDefinition.FormulaFields("Periodo").Text = "'Del " & Format(dpFechaIni.Value, "dd/MM/yyyy") & " al " & Format(dpFechaFin.Value, "dd/MM/yyyy") & "'"
        FrmR.Visor.ReportSource = Reporte
        FrmR.WindowState = FormWindowState.Maximized
        FrmR.Show()
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

End Class
