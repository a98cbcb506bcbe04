'Yearly analysis of the accounts up to the chosen month: per account (all branches together) the
'previous month's balance and movement, the month's movement and balance, and the balance as a
'share of its level-1 account, in the account's nature.
Partial Public Class frmAnaAnualCtasCtb

    Private Sub RellenaGrid()
        If Not IsNumeric(CboEjercicioConsulta.Text) Or Not IsNumeric(CboMesConsulta.Text) Then
            MsgBox("Indica el ejercicio y el mes a consultar", MsgBoxStyle.Exclamation, "Análisis Anual de Cuentas")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim Mes As Integer = CInt(CboMesConsulta.Text)
        Dim Act As String = LCase(pubMesCorto(Mes))
        Dim Ant As String = If(Mes = 1, "ant", LCase(pubMesCorto(Mes - 1)))
        Dim Filas As List(Of DataRow) = TraeTabla(EstableceSql()).Rows.Cast(Of DataRow)().ToList()
        Dim Mayor As Decimal = 0
        Grid.Rows.Clear()
        For Each Cuenta In Filas.GroupBy(Function(f) Trim(f("id_cuentactb")))
            Dim Primera As DataRow = Cuenta.First()
            Dim Signo As Integer = If(UCase(Mid(Trim(Primera("naturaleza") & ""), 1, 1)) = "D", 1, -1)
            Dim SaldoAnt As Decimal = Signo * Cuenta.Sum(Function(f) CDec(f("saldo_" & Ant)))
            Dim MovAnt As Decimal = If(Mes = 1, 0D, Signo * Cuenta.Sum(Function(f) CDec(f("debe_" & Ant)) - CDec(f("haber_" & Ant))))
            Dim Mov As Decimal = Signo * Cuenta.Sum(Function(f) CDec(f("debe_" & Act)) - CDec(f("haber_" & Act)))
            Dim Saldo As Decimal = Signo * Cuenta.Sum(Function(f) CDec(f("saldo_" & Act)))
            If CInt(Primera("nivel")) = 1 Then Mayor = Saldo
            If SaldoAnt = 0 And MovAnt = 0 And Mov = 0 And Saldo = 0 Then Continue For
            Grid.Rows.Add(Cuenta.Key, Trim(Primera("nombre") & ""), FormatNumber(SaldoAnt, 2), FormatNumber(MovAnt, 2), FormatNumber(Mov, 2),
                          FormatNumber(Saldo, 2), FormatPercent(If(Mayor <> 0, Saldo / Mayor, 0)))
        Next
        Me.Cursor = Cursors.Default
        Me.Text = Application.ProductName & " Análisis Anual de Cuentas (" & Grid.Rows.Count & ")"
    End Sub

End Class
