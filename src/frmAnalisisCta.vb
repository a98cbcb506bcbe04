''' <summary>
''' Shows a monthly analysis of one accounting account for a chosen year and optional branch.
''' EstableceSql builds a query that sums the CtbSaldos prior-period and per-month debit, credit,
''' balance and budget columns, then joins Cuentasctb for the account's name and nature. RellenaGrid
''' runs that query and turns each result row into thirteen grid rows: the prior period plus twelve
''' months. For each row it computes net movement by the account's nature and the monthly and
''' cumulative variance against budget, then appends a totals row. Load fills the year and branch
''' combos and fills the grid at once if an account is already entered. The detail column and
''' buttons open frmRelCuentasCtb for the same account, year and month.
''' </summary>
Public Class frmAnalisisCta
    Dim Activar As Boolean
    Dim Ejercicio As Integer
    Dim Mes As Integer
    Dim NomMes As String
    Dim Meslargo As String
    Dim Debe As Decimal
    Dim Haber As Decimal
    Dim Movtoneto As Decimal
    Dim Saldo As Decimal
    Dim SaldoAnt As Decimal

    ''' <summary>
    ''' Colours and right-aligns the numeric columns by their designer names, so every column named
    ''' here must exist in the grid. Load calls it once, before any rows are added.
    ''' </summary>
    Private Sub FormateaGrid()
        Grid.Columns("ColPeriodo").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColDebe").DefaultCellStyle.BackColor = Color.LightGreen
        Grid.Columns("ColHaber").DefaultCellStyle.BackColor = Color.LightGreen
        Grid.Columns("ColMovimientoNeto").DefaultCellStyle.BackColor = Color.LightGreen
        Grid.Columns("ColSaldo").DefaultCellStyle.BackColor = Color.LightGreen
        Grid.Columns("ColPresupuesto").DefaultCellStyle.BackColor = Color.LightGreen
        Grid.Columns("ColPresupuestoAcumulado").DefaultCellStyle.BackColor = Color.LightGreen
        Grid.Columns("ColVariacionMes").DefaultCellStyle.BackColor = Color.LightGreen
        Grid.Columns("ColPorcentaje").DefaultCellStyle.BackColor = Color.LightGreen
        Grid.Columns("ColVariacionTotal").DefaultCellStyle.BackColor = Color.LightGreen
        Grid.Columns("ColPorcentaje2").DefaultCellStyle.BackColor = Color.LightGreen

        Grid.Columns("ColDetalle").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColMovimientoNeto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColSaldo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColPresupuesto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColPresupuestoAcumulado").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColVariacionMes").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColPorcentaje").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColVariacionTotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColPorcentaje2").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Grid.DefaultCellStyle.Font = New Font("Arial",
                                     8.25,
                                     FontStyle.Regular)
    End Sub

    Private Sub frmAnalisisCta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L0
        Dim I As Integer
        VOficina.btnMostrar(cmdRefrescar)
        FormateaGrid()

        ' Offers the current year and the nine years before it, so a year Y gives the items Y down
        ' to Y-9.
        For I = 0 To 9
            CboEjercicioConsulta.Items.Add(Year(Date.Today) - I)
        Next

        Conexiones.pubRellenarCboSucursales(CboSucursal, True, Glb_TipoSucursales_Contabilidad)

        ' A branch given in txtSucursal is selected by its display text. Otherwise the "TODAS"
        ' entry is selected through value 0, which EstableceSql reads as "no branch filter".
        If txtSucursal.Text.Trim.Length > 0 Then
            CboSucursal.SelectedItem = txtSucursal.Text
            CboSucursal.SelectedText = txtSucursal.Text
        Else
            If CboSucursal.FindStringExact("TODAS") >= 0 Then
                CboSucursal.SelectedValue = 0
            End If
        End If


        ' When an account is already present, the grid is filled at once and the year and month
        ' defaults below are skipped, so the combos keep whatever they already hold.
        If Trim(TxtCuentaInicial.Text) <> "" Then
            RellenaGrid()
            Exit Sub
        End If

        ' The month is shown as two digits, so March becomes "03". RellenaGrid later uses this
        ' text as a row index.
        CboEjercicioConsulta.Text = Year(Date.Today)
        CboMesConsulta.Text = Format(Month(Date.Today), "00")
        Exit Sub
L0:
        ' The error number is used as the message box title.
        MsgBox(Err.Description, MsgBoxStyle.Critical, Err.Number)
    End Sub

    Private Sub frmAnalisisCta_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        On Error Resume Next
        ' Keeps the tab control filling the height left above the action frame, with a 40-pixel
        ' margin. Any error raised while resizing is ignored.
        SSTab.Height = Me.Height - FrameAcciones.Height - 40
    End Sub

    Private Sub TxtCuentaInicial_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaInicial.LostFocus
        TxtNombreCuentaInicial.Text = TraeNomCuentaCtb(Trim(Glb_Id_Empresa), Trim(TxtCuentaInicial.Text))
    End Sub

    Private Sub BtnBuscaCuenta1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuscaCuenta1.Click
        ' Cleared before the modal dialog and read back afterwards, so an empty value means
        ' nothing was picked and an earlier pick is never reused.
        NumCuentaContable = ""
        On Error Resume Next
        FrmSelCuentaContable.ShowDialog()

        If Trim(NumCuentaContable) <> "" Then
            TxtCuentaInicial.Text = NumCuentaContable
            TxtNombreCuentaInicial.Text = " " & TraeNomCuentaCtb(Trim(Glb_Id_Empresa), Trim(TxtCuentaInicial.Text))
        End If
    End Sub

    Private Function EstableceSql() As String
        Dim FormaSt As String
        Dim Grabar As String = ""

        Grabar = Grabar & "   Select    C.Nombre, C.Naturaleza,"
        Grabar = Grabar & "   X.* "
        Grabar = Grabar & "   From Cuentasctb C"
        Grabar = Grabar & "   inner Join"
        Grabar = Grabar & "   (Select  S.id_cuentactb,"

        ' A nonzero SelectedValue selects the real branch column and groups by it. Otherwise an
        ' empty-string constant is returned, so the reader still finds Id_Sucursal while all
        ' branches collapse into one row per account.
        If CboSucursal.Items.Count > 0 Then
            If CboSucursal.SelectedValue <> 0 Then
                Grabar = Grabar & "  s.id_sucursal ,"
            Else
                Grabar = Grabar & "  '' as id_sucursal ,"
            End If
        Else
            Grabar = Grabar & "  '' as id_sucursal,"
        End If


        Grabar = Grabar & "   sum(S.saldo_ant)  as saldo_ant,sum(S.debe_ant)   as debe_ant,  sum(S.haber_ant)   as haber_ant,"

        Grabar = Grabar & "   sum(S.presup_ene)  as presup_ene  , sum(s.presup_feb)  as presup_feb , sum(s.presup_mar)  as presup_mar ,  sum(s.presup_abr)  as presup_abr  , "
        Grabar = Grabar & "   sum(s.presup_may)  as presup_may ,  sum(s.presup_jun)  as presup_jun , sum(s.presup_jul)  as presup_jul ,  sum(s.presup_ago)  as presup_ago       ,"
        Grabar = Grabar & "   sum(s.presup_sep ) as presup_sep  , sum(s.presup_oct)  as presup_oct , sum(s.presup_nov)  as presup_nov ,  sum(s.presup_dic)  as presup_dic   ,"

        Grabar = Grabar & "   sum(S.debe_ene)  as debe_ene  , sum(s.debe_feb)  as debe_feb , sum(s.debe_mar)  as debe_mar ,  sum(s.debe_abr)  as debe_abr  , "
        Grabar = Grabar & "   sum(s.debe_may)  as debe_may ,  sum(s.debe_jun)  as debe_jun , sum(s.debe_jul)  as debe_jul ,  sum(s.debe_ago)  as debe_ago       ,"
        Grabar = Grabar & "   sum(s.debe_sep ) as debe_sep  , sum(s.debe_oct)  as debe_oct , sum(s.debe_nov)  as debe_nov ,  sum(s.debe_dic)  as debe_dic   ,"

        Grabar = Grabar & "   sum(S.haber_ene) as haber_ene , sum(s.haber_feb) as haber_feb, sum(s.haber_mar) as haber_mar,  sum(s.haber_abr) as haber_abr  , "
        Grabar = Grabar & "   sum(s.haber_may) as haber_may,  sum(s.haber_jun) as haber_jun ,sum(s.haber_jul) as haber_jul,  sum(s.haber_ago) as haber_ago ,"
        Grabar = Grabar & "   sum(s.haber_sep) as haber_sep , sum(s.haber_oct) as haber_oct, sum(s.haber_nov) as haber_nov,  sum(s.haber_dic) as haber_dic  ,"

        Grabar = Grabar & "   sum(S.saldo_ene) as saldo_ene , sum(s.saldo_feb) as saldo_feb, sum(s.saldo_mar) as saldo_mar,  sum(s.saldo_abr) as saldo_abr  , "
        Grabar = Grabar & "   sum(s.saldo_may) as saldo_may,  sum(s.saldo_jun) as saldo_jun, sum(s.saldo_jul) as saldo_jul , sum(s.saldo_ago) as saldo_ago ,"
        Grabar = Grabar & "   sum(s.saldo_sep) as saldo_sep , sum(s.saldo_oct) as saldo_oct, sum(s.saldo_nov) as saldo_nov,  sum(s.saldo_dic) as saldo_dic"

        ' All four parameters are always supplied by RellenaGrid, but @Sucursal only appears in
        ' the text when a branch is selected.
        Grabar = Grabar & "   From CtbSaldos S   where S.id_empresa=@Empresa and S.ejercicio  = @Ejercicio "
        If CboSucursal.Items.Count > 0 Then
            If CboSucursal.SelectedValue <> 0 Then
                Grabar = Grabar & "   and   S.id_Sucursal  = @Sucursal"
            End If
        End If

        ' The branch is added to the grouping under the same condition that put it in the select
        ' list, so the two always match.
        Grabar = Grabar & "   Group by id_cuentactb "

        If CboSucursal.Items.Count > 0 Then
            If CboSucursal.SelectedValue <> 0 Then
                Grabar = Grabar & " ,id_Sucursal "
            End If
        End If
        Grabar = Grabar & "   ) X"
        Grabar = Grabar & "   on C.id_cuentactb=X.id_cuentactb"
        Grabar = Grabar & "   Where C.id_cuentactb =@Cuenta"
        Grabar = Grabar & "   And C.id_empresa =@Empresa"
        FormaSt = Grabar
        EstableceSql = FormaSt
    End Function

    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    ''' <summary>
    ''' Runs the query and writes one grid row per period per returned row. It sets the Ejercicio,
    ''' Mes, NomMes, Meslargo, Debe, Haber, Movtoneto and Saldo fields as it goes. Any error goes to
    ''' L0, which closes the reader.
    ''' </summary>
    Private Sub RellenaGrid()

        Dim Sql As String
        Dim Sta As SqlClient.SqlCommand
        Dim Rst As SqlClient.SqlDataReader
        Dim J As Integer
        Dim I As Integer
        Dim Presup_Mes As Decimal
        Dim PorcVari As Decimal
        Dim VarPresup As Decimal
        Dim CnEmp As Decimal
        Dim SalAnt As Decimal
        Dim PresupAcum As Decimal
        Dim MovtoAcum As Decimal
        Dim VarTotal As Decimal
        Dim PorcVarTotal As Decimal

        On Error GoTo L0

        ' An account is required, because the query filters on @Cuenta alone.
        If Len(Trim(TxtCuentaInicial.Text)) = 0 Then
            MsgBox("Debes Indicar la Cuenta, Verifica Numero de Cuenta Contable", MsgBoxStyle.Exclamation, "Falta Numero de Cuenta Contable")
            TxtCuentaInicial.Focus()
            Exit Sub
        End If

        Dim Sucursal As String = ""

        Cursor = Cursors.WaitCursor
        ' The combo text is converted implicitly. Non-numeric text raises an error that is handled
        ' at L0.
        Ejercicio = CboEjercicioConsulta.Text
        Mes = CboMesConsulta.Text
        Sql = EstableceSql()
        Grid.Rows.Clear()
        Sta = New SqlClient.SqlCommand(Sql, glb_cnnserver)
        Sta.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))
        Sta.Parameters.AddWithValue("@Ejercicio", Trim(CboEjercicioConsulta.Text))
        Sta.Parameters.AddWithValue("@Sucursal", Trim(CboSucursal.Text))
        Sta.Parameters.AddWithValue("@Cuenta", Trim(TxtCuentaInicial.Text))

        Rst = Sta.ExecuteReader

        If Rst.HasRows Then

            ' One reader row comes back per branch when a branch is selected, otherwise at most
            ' one. The cumulative budget and movement restart for each reader row.
            Do While Rst.Read
                PresupAcum = 0
                MovtoAcum = 0
                J = 0
                ' J = 0 reads the _ant columns under the label "Anterior". J = 1 to 12 build the
                ' column suffix from the lower-cased pubMesCorto(J), which must give the SQL month
                ' aliases.
                Do While J <= 12
                    If J = 0 Then
                        NomMes = "ant"
                        Meslargo = "Anterior"
                    Else
                        NomMes = LCase(pubMesCorto(J))
                        Meslargo = pubMesLargo(J)
                    End If

                    Debe = Rst("debe_" & NomMes)
                    Haber = Rst("haber_" & NomMes)
                    Saldo = Rst("saldo_" & NomMes)

                    ' Naturaleza starting with "d" (in either case) gives net = debe - haber and
                    ' keeps the stored balance. Any other nature gives net = haber - debe and
                    ' flips the balance sign. Example: haber 500 and debe 200 give net 300, and a
                    ' stored saldo of -1000 shows as 1000.
                    If LCase(Mid(Rst("naturaleza"), 1, 1)) = "d" Then
                        Movtoneto = Debe - Haber
                    Else
                        Movtoneto = Haber - Debe
                        Saldo = Saldo * -1
                    End If
                    ' The prior-period row is left out of the debit and credit grand totals
                    ' (CnEmp, SalAnt) and out of the cumulative budget and movement. CnEmp and
                    ' SalAnt keep adding across every reader row.
                    If J > 0 Then
                        CnEmp = CnEmp + Debe
                        SalAnt = SalAnt + Haber
                        Presup_Mes = Rst("presup_" & NomMes)
                        PresupAcum = PresupAcum + Presup_Mes
                        MovtoAcum = MovtoAcum + Movtoneto
                    End If

                    ' A zero budget gives zero variance, which avoids dividing by zero. Example:
                    ' net 1200 against budget 1000 gives variance 200 and a ratio of 0.20, since
                    ' the percentage is a ratio that is not multiplied by 100.
                    If Presup_Mes = 0 Then
                        VarPresup = 0
                        PorcVari = 0
                    Else
                        VarPresup = Movtoneto - Presup_Mes
                        PorcVari = Movtoneto / Presup_Mes - 1
                    End If

                    ' Same rule for the running totals. Cumulative net 3000 against cumulative
                    ' budget 2500 gives 500 and 0.20.
                    If PresupAcum = 0 Then
                        VarTotal = 0
                        PorcVarTotal = 0
                    Else
                        VarTotal = MovtoAcum - PresupAcum
                        PorcVarTotal = MovtoAcum / PresupAcum - 1
                    End If


                    Sucursal = Rst("Id_Sucursal")
                    ' The order of these values must follow the grid's column order: detail,
                    ' branch, period, debit, credit, net, balance, budget, variance, percentage,
                    ' cumulative budget, total variance, total percentage.
                    Grid.Rows.Add("Det",
                                  Trim(Sucursal),
                                  Meslargo,
                                  FormatNumber(Debe, 2),
                                  FormatNumber(Haber, 2),
                                  FormatNumber(Movtoneto, 2),
                                  FormatNumber(Saldo, 2),
                                  FormatNumber(Presup_Mes, 2),
                                  FormatNumber(VarPresup, 2),
                                  FormatNumber(PorcVari, 2),
                                  FormatNumber(PresupAcum, 2),
                                  FormatNumber(VarTotal, 2),
                                  FormatNumber(PorcVarTotal, 2))

                    ' Pink marks a period or running total that is below budget.
                    If VarPresup < 0 Then
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColVariacionMes").Style.BackColor = Color.LightPink
                    End If
                    If VarTotal < 0 Then
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColVariacionTotal").Style.BackColor = Color.LightPink
                    End If

                    I = I + 1
                    Barra.Value = I
                    Barra.Maximum = I + 1
                    J = J + 1
                Loop
            Loop
        End If

        Barra.Value = Barra.Maximum

        Cursor = Cursors.Default
        Rst.Close()
        Rst = Nothing

        ' Totals are only appended when the grid holds more than one row.
        If Grid.Rows.Count <= 1 Then Exit Sub

        ' A light-cyan blank row separates the data from the totals.
        Grid.Rows.Add("")
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightCyan

        ' Grand debit goes in the Debe column and grand credit in the Haber column. Their
        ' difference goes in the Saldo column, so 5000 and 3000 show 2000.
        Grid.Rows.Add("", "", "TOTALES:", FormatNumber(CnEmp, 2), FormatNumber(SalAnt, 2), "", FormatNumber(CnEmp - SalAnt, 2))
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow
        ' The month text is used as a row index, so "03" selects row 3. Because row 0 is
        ' "Anterior", this is the March row of the first reader row. Cell 5 is the net movement
        ' column.
        Grid.CurrentCell = Grid.Rows(CboMesConsulta.Text).Cells(5)
        Exit Sub
L0:
        ' The reader is closed here too, so the connection is not left with an open reader after a
        ' failure.
        If Rst IsNot Nothing Then Rst.Close()
        Rst = Nothing
        Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGrid )")
    End Sub

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        ' Clears the grid and account fields before closing the form.
        Grid.Rows.Clear()
        TxtCuentaInicial.Text = ""
        TxtNombreCuentaInicial.Text = ""
        Me.Close()
    End Sub

    Private Sub CboEjercicioConsulta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboEjercicioConsulta.LostFocus
        ' Puts back the current year when the entered text is not numeric, because RellenaGrid
        ' converts this text directly.
        If Not IsNumeric(CboEjercicioConsulta.Text) Then
            CboEjercicioConsulta.Text = Year(Date.Today)
        End If
    End Sub

    Private Sub BtnExporta_a_Excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExporta_a_Excel.Click
        ' Exports the grid only after the user confirms.
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exportar a Excel") = MsgBoxResult.Yes Then
            Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick
        ' Column 0 is the "Det" column, so only clicks on it open the detail.
        If Grid.CurrentCell.ColumnIndex = 0 Then
            AnalizaCuentas()
        End If
    End Sub

    ''' <summary>
    ''' Opens frmRelCuentasCtb maximized inside MdiPrincipal. Its initial and final accounts are
    ''' both set to this account, so the range covers only this account, and the year and month are
    ''' passed on. It needs data rows and a current row other than the last grid row.
    ''' </summary>
    Private Sub AnalizaCuentas()

        If Grid.Rows.Count > 1 Then
            If Grid.CurrentCell.RowIndex < Grid.Rows.Count - 1 Then
                frmRelCuentasCtb.MdiParent = MdiPrincipal
                frmRelCuentasCtb.WindowState = FormWindowState.Maximized
                frmRelCuentasCtb.TxtCuentaInicial.Text = Trim(TxtCuentaInicial.Text)
                frmRelCuentasCtb.TxtNombreCuentaInicial.Text = Trim(TxtNombreCuentaInicial.Text)
                frmRelCuentasCtb.TxtCuentaFinal.Text = Trim(TxtCuentaInicial.Text)
                frmRelCuentasCtb.TxtNombreCuentaFinal.Text = Trim(TxtNombreCuentaInicial.Text)
                frmRelCuentasCtb.CboEjercicioConsulta.Text = Trim(CboEjercicioConsulta.Text)
                frmRelCuentasCtb.CboMesConsulta.Text = Trim(CboMesConsulta.Text)
                frmRelCuentasCtb.Show()
            End If
        End If
    End Sub

    Private Sub CmdDetCuentas_Click(sender As Object, e As EventArgs) Handles CmdDetCuentas.Click
        ' Same detail view as clicking the "Det" cell.
        AnalizaCuentas()
    End Sub

    Private Sub Grid_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentDoubleClick
        ' A double-click opens the detail from any cell, not only the "Det" column.
        AnalizaCuentas()
    End Sub
End Class
