' Shows per-account balances for the chosen company, year and month. EstableceSql builds one query
' from the form's filters and AgregaParametros binds its named values. RellenaGrid and
' GeneraReporterelacionCuentasCTB both run that same pair: the first fills the on-screen grid and
' adds a totals row, and the second fills DtRelCuentasCtb for the Crystal report opened by
' BtnReporte_Click. Both split each row by account nature: debit-nature rows keep their signs and
' fill the debtor balance column, while other rows are negated and fill the creditor column.
' Analiza hands the selected row's account, branch, year and month to FrmAnalisisAuxiliar.
Imports System.Math
Imports eFramework

Public Class frmRelCuentasCtb

    Dim Activar As Boolean
    Dim Empresa As String
    Dim CtaInicial As String
    Dim CtaFinal As String
    ''' <summary>
    ''' Set by RellenaGrid to the trimmed year text followed by the trimmed month text.
    ''' </summary>
    Dim Periodo As String
    Dim Ejercicio As Integer
    Dim Mes As Integer
    Dim Columna As Integer
    Dim I As Integer
    ''' <summary>
    ''' Report rows built by GeneraReporterelacionCuentasCTB. They are cleared on each run and then
    ''' passed to the report as its data source.
    ''' </summary>
    Dim DtRelCuentasCtb As New dsContabilidad.rptRelCuentasCtbDataTable
    ''' <summary>
    ''' Scratch row that GeneraReporterelacionCuentasCTB fills before adding it to DtRelCuentasCtb.
    ''' </summary>
    Private rowTemp As System.Data.DataRow

    ''' <summary>
    ''' Colours the key and amount columns, right-aligns the six amount columns and centres
    ''' Afectable. It looks columns up by name, so renaming a designer column breaks this.
    ''' </summary>
    Private Sub FormateaGrid()

        With Grid
            .Columns("ColCuentaCtb").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            .Columns("ColNombreCuentaCtb").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            .Columns("ColDebeDelMes").DefaultCellStyle.BackColor = Color.Yellow
            .Columns("ColHaberDelMes").DefaultCellStyle.BackColor = Color.Yellow
            .Columns("ColMovimientoNeto").DefaultCellStyle.BackColor = Color.Yellow
            .Columns("ColSaldoAcreedor").DefaultCellStyle.BackColor = Color.Yellow
            .Columns("ColSaldoAnterior").DefaultCellStyle.BackColor = Color.Yellow
            .Columns("ColSaldoDeudor").DefaultCellStyle.BackColor = Color.Yellow
            .Columns("ColAfectable").DefaultCellStyle.BackColor = Color.Yellow
            .Columns("ColDebeDelMes").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColHaberDelMes").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColMovimientoNeto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColSaldoAcreedor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColSaldoAnterior").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColSaldoDeudor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColAfectable").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
        End With

    End Sub
    ''' <summary>
    ''' The button setup and grid formatting run before the lists are filled. When the
    ''' starting-account box already has text at load time, the query runs at once using whatever
    ''' year and month are already set. Otherwise the year and month default to today.
    ''' </summary>
    Private Sub frmRelCuentasCtb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Canio As Integer
        VOficina.btnMostrar(cmdRefrescar)
        FormateaGrid()
        ' Llena Arreglo Con Los Últimos 4 Años
        Canio = 0
        ' Canio runs from 0 to 3, so four years are added, newest first.
        Do While Canio <= 3
            CboEjercicioConsulta.Items.Add(Year(Date.Today) - Canio)
            Canio = Canio + 1
        Loop
        Conexiones.pubRellenarCboSucursales(cboSucursal, True, Glb_TipoSucursales_Contabilidad)
        'Seleccionando Sucursal
        If txtSucursal.Text.Trim.Length <= 0 Then
            ' SelectedValue 0 is assigned only when an item whose text is exactly TODAS exists.
            If cboSucursal.FindStringExact("TODAS") >= 0 Then cboSucursal.SelectedValue = 0
        Else
            ' A branch name given in txtSucursal takes priority over the TODAS default.
            cboSucursal.Text = txtSucursal.Text
        End If
        If Trim(TxtCuentaInicial.Text) <> "" Then
            RellenaGrid()
        Else
            CboEjercicioConsulta.Text = Year(Date.Today)
            ' Pads the month to two digits, so month 3 becomes "03".
            CboMesConsulta.Text = Format(Month(Date.Today), "00")
        End If
    End Sub
    Private Sub frmRelCuentasCtb_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        ' Keeps a small form from stopping on the height assignment; if FrameAcciones is taller
        ' than the form minus 40, the result is negative and the error is ignored.
        On Error Resume Next
        'Modifica El Tamaño Del SSTab
        SSTab.Height = Me.Height - FrameAcciones.Height - 40
    End Sub

    ''' <summary>
    ''' Month columns are picked by name and spliced into the text, while all values go through
    ''' parameters.
    ''' </summary>
    Private Function EstableceSql() As String

        Dim Sql As String
        Dim Mes As Integer
        Dim Mesant As Integer
        Dim MesTraeAnt As String
        Dim MesTraeAct As String

        Sql = ""

        ' Month text is converted implicitly, so non-numeric text throws here.
        Mes = CboMesConsulta.Text
        Mesant = Mes - 1
        MesTraeAct = LCase(pubMesCorto(Mes))
        ' January has no earlier month column, so the opening balance comes from saldo_ant. For
        ' month 5, the opening balance uses month 4's short-name column.
        If Mesant = 0 Then
            MesTraeAnt = "ant"
        Else
            MesTraeAnt = LCase(pubMesCorto(Mesant))
        End If

        'Establece Sql De Consulta

        Sql = Sql & " Select  *"
        Sql = Sql & " From ("
        ' Opt 1 rows are one per account, summed over all branch rows, with a blank branch id.
        Sql = Sql & " Select   1 as Opt,C.Id_cuentactb,'' as id_Sucursal ,"
        Sql = Sql & " C.Id_mayor, C.Nombre, C.Naturaleza, C.Nivel, "
        Sql = Sql & " C.Afectable,sum(saldo_" & MesTraeAnt & ") AS saldo_ant,"
        Sql = Sql & " Sum(debe_" & MesTraeAct & ") AS debe_mes,        "
        Sql = Sql & " Sum(haber_" & MesTraeAct & ") AS haber_mes,      "
        Sql = Sql & " Sum(debe_" & MesTraeAct & " - haber_" & MesTraeAct & ") AS movto_neto, "
        Sql = Sql & " Sum(saldo_" & MesTraeAct & ") AS saldo_act       "
        Sql = Sql & " From Cuentasctb C, CtbSaldos S                "
        Sql = Sql & " Where S.id_cuentactb  = C.id_cuentactb        "
        ' The join is on account id only, so the company must be filtered on both tables.
        Sql = Sql & " And S.id_empresa      = @Empresa   "
        Sql = Sql & " And C.id_empresa      = @Empresa   "
        Sql = Sql & " And S.Ejercicio       = @Ejercicio "
        ' The range is taken from the start account box. When it is empty, no account
        ' range is applied.
        If Len(Trim(TxtCuentaInicial.Text)) > 0 Then
            ' @CtaFinal is always bound, padded with nines, so an empty end box still gives an
            ' upper bound.
            Sql = Sql & " And S.id_cuentactb >= @CtaInicial   "
            Sql = Sql & " And S.id_cuentactb <= @CtaFinal               "
        End If
        ' This filter works on individual saldo rows before summing. An account's totals therefore
        ' include only the rows where at least one of the four figures is nonzero.
        If Chk_SoloSaldo.Checked = True Then
            Sql = Sql & " And (saldo_" & MesTraeAnt & " <> 0   "
            Sql = Sql & " Or Debe_" & MesTraeAct & " <> 0      "
            Sql = Sql & " Or Haber_" & MesTraeAct & " <> 0     "
            Sql = Sql & " Or Saldo_" & MesTraeAct & " <> 0 )   "
        End If
        Sql = Sql & " group by C.Id_cuentactb, C.Id_mayor,  "
        Sql = Sql & " C.Nombre, C.Naturaleza, C.Nivel,      "
        Sql = Sql & " C.Afectable "

        ' Opt 2 rows are one per saldo row for accounts marked 'SI', each carrying its branch id.
        ' The branch choice filters only these rows; the Opt 1 totals above still cover every
        ' branch.
        If chkDetalleSucursal.Checked = True Then
            Sql = Sql & " UNION ALL"
            Sql = Sql & " Select 2 as Opt, C.Id_cuentactb, S.id_Sucursal,   "
            Sql = Sql & " C.Id_mayor, C.Nombre, C.Naturaleza, C.Nivel,      "
            Sql = Sql & " C.Afectable,saldo_" & MesTraeAnt & " AS saldo_ant,   "
            Sql = Sql & " debe_" & MesTraeAct & " AS debe_mes,      "
            Sql = Sql & " haber_" & MesTraeAct & " AS haber_mes,    "
            Sql = Sql & " ( debe_" & MesTraeAct & " - haber_" & MesTraeAct & " ) AS movto_neto, "
            Sql = Sql & " saldo_" & MesTraeAct & " AS saldo_act     "
            Sql = Sql & " From Cuentasctb C, CtbSaldos S                                    "
            Sql = Sql & " Where S.id_cuentactb  = C.id_cuentactb                            "
            Sql = Sql & " And S.id_empresa      = @Empresa   "
            Sql = Sql & " And C.id_empresa      = @Empresa   "
            Sql = Sql & " And S.Ejercicio       = @Ejercicio "
            If Trim(cboSucursal.Text) <> "" And Trim(cboSucursal.Text) <> "TODAS" And Trim(cboSucursal.Text) <> "TODOS" Then
                Sql = Sql & " And S.Id_Sucursal = @Sucursal "
            End If
            Sql = Sql & " And C.Afectable='SI' "
            If Len(Trim(TxtCuentaInicial.Text)) > 0 Then
                Sql = Sql & " And S.id_cuentactb >= @CtaInicial   "
                Sql = Sql & " And S.id_cuentactb <= @CtaFinal               "
            End If
            If Chk_SoloSaldo.Checked = True Then
                Sql = Sql & " And (saldo_" & MesTraeAnt & " <> 0   "
                Sql = Sql & " Or Debe_" & MesTraeAct & " <> 0      "
                Sql = Sql & " Or Haber_" & MesTraeAct & " <> 0     "
                Sql = Sql & " Or Saldo_" & MesTraeAct & " <> 0 )   "
            End If
        End If
        ' The union is wrapped as X so one ORDER BY sorts both parts. Sorting by account and then
        ' Opt puts each summary row just before its branch rows, and RellenaGrid's CuentaId
        ' comparison depends on that order.
        Sql = Sql & " ) X  "
        Sql = Sql & " Order By id_cuentactb,Opt  "

        EstableceSql = Sql

    End Function

    ''' <summary>
    ''' All five parameters are bound every time, whichever optional clauses EstableceSql added.
    ''' </summary>
    Private Sub AgregaParametros(ByVal Cmd As SqlClient.SqlCommand)
        Cmd.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))
        Cmd.Parameters.AddWithValue("@Ejercicio", Trim(CboEjercicioConsulta.Text))
        Cmd.Parameters.AddWithValue("@CtaInicial", Trim(TxtCuentaInicial.Text))
        ' Appends twenty nines and cuts the result to 20 characters. An end account of "1105"
        ' becomes "1105" plus sixteen nines, so longer codes that start with 1105 stay in range.
        ' An empty box gives twenty nines.
        Cmd.Parameters.AddWithValue("@CtaFinal", Trim(Mid$(Trim(TxtCuentaFinal.Text) & "99999999999999999999", 1, 20)))
        Cmd.Parameters.AddWithValue("@Sucursal", Trim(cboSucursal.Text))
    End Sub

    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    ''' <summary>
    ''' Runs EstableceSql's query, writes one grid row per result row, then adds a totals row and
    ''' shows the row count in the title.
    ''' </summary>
    Private Sub RellenaGrid()

        Dim Sql As String
        Dim I As Integer
        Dim SaldoIni As Decimal
        Dim MovimientoNeto As Decimal
        Dim SaldoFin As Decimal
        Dim SaldoAcreedor As Decimal
        Dim DebeMes As Decimal
        Dim HaberMes As Decimal
        Dim Rc As SqlClient.SqlDataReader
        Dim Rc1 As SqlClient.SqlDataReader
        Dim Cmd As SqlClient.SqlCommand
        Dim CuentaId As String
        Dim Afectable As String
        Dim TotalSaldoIni As Decimal = 0
        Dim TotalDebeMes As Decimal = 0
        Dim TotalHaberMes As Decimal = 0
        Dim TotalMovimientoNeto As Decimal = 0
        Dim TotalSaldoFin As Decimal = 0
        Dim TotalSaldoAcreedor As Decimal = 0

        Me.Cursor = Cursors.WaitCursor
        Empresa = Trim(Glb_Id_Empresa)

        Periodo = Trim(CboEjercicioConsulta.Text) & Trim(CboMesConsulta.Text)
        CtaInicial = Trim(TxtCuentaInicial.Text)
        CtaFinal = Trim(TxtCuentaFinal.Text)
        ' Month and year text are converted implicitly, so non-numeric text throws before the
        ' query runs.
        Mes = Trim(CboMesConsulta.Text)
        Ejercicio = Trim(CboEjercicioConsulta.Text)

        'Establece Sql De Consulta
        Sql = EstableceSql()

        Grid.Rows.Clear()
        Barra.Value = 0
        I = 0
        Dim Tipo As String = ""
        ' CuentaId holds the previous row's account. A row that repeats it is an Opt 2 branch row,
        ' because those follow their Opt 1 row.
        CuentaId = ""

        Cmd = New SqlClient.SqlCommand(Sql, Conexiones.Glb_cnnServer)
        AgregaParametros(Cmd)
        Try
        Rc = Cmd.ExecuteReader

        If Rc.HasRows Then

            ' Agrega Cuentas De Balance
            Do While Rc.Read

                ' Only the first letter of the nature is checked. For a non-D account with
                ' saldo_act -500, SaldoAcreedor becomes 500 and SaldoFin becomes 0.
                If Mid$(UCase(Rc("naturaleza")), 1, 1) = "D" Then
                    SaldoIni = Rc("saldo_ant")
                    SaldoFin = Rc("saldo_act")
                    SaldoAcreedor = 0
                    MovimientoNeto = Rc("movto_neto")
                Else
                    SaldoIni = Rc("saldo_ant") * -1
                    SaldoFin = 0
                    SaldoAcreedor = Rc("saldo_act") * -1
                    MovimientoNeto = Rc("movto_neto") * -1
                End If

                ' "Det" goes into column 0. Clicking that column opens Analiza.
                If Trim(Rc("Afectable")) = "SI" And (Rc("Debe_Mes") > 0 Or Rc("Haber_Mes") > 0) Then Tipo = "Det" Else Tipo = ""

                'Agrega Renglón
                Grid.Rows.Add(Trim(Tipo), Trim(Rc("id_cuentactb")), Trim(Rc("id_Sucursal")), Trim(Rc("nombre")), FormatNumber(SaldoIni, 2), FormatNumber(Rc("debe_mes"), 2), FormatNumber(Rc("haber_mes"), 2), FormatNumber(MovimientoNeto, 2), FormatNumber(SaldoFin, 2), FormatNumber(SaldoAcreedor, 2), Trim(Rc("Afectable")))

                ' Suma Solo Las Cuentas De Movimiento
                If LCase(Mid$(Rc("afectable"), 1, 1)) = "s" And CuentaId.Trim <> Rc!Id_Cuentactb.ToString.Trim Then

                    TotalSaldoIni += SaldoIni
                    TotalDebeMes += Rc("debe_mes")
                    TotalHaberMes += Rc("haber_mes")
                    TotalMovimientoNeto += MovimientoNeto
                    TotalSaldoFin += SaldoFin
                    TotalSaldoAcreedor += SaldoAcreedor

                End If
                ' Greys the branch detail rows that follow their summary row.
                If CuentaId.Trim = Rc("Id_Cuentactb").ToString.Trim Then
                    'Color Al Renglón
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGray
                End If

                ' After the sign change, a negative value means the balance sits on the side
                ' opposite the account's nature.
                If SaldoFin < 0 Then Grid.Rows(Grid.Rows.Count - 1).Cells("ColSaldoDeudor").Style.BackColor = Color.LightPink
                If SaldoAcreedor < 0 Then Grid.Rows(Grid.Rows.Count - 1).Cells("ColSaldoAcreedor").Style.BackColor = Color.LightPink

                CuentaId = Trim(Rc("id_cuentactb"))
                I = I + 1
                Barra.Maximum = I
                Barra.Value = Barra.Value + 1

            Loop
        End If
        Finally
            ' The reader is closed even when reading fails, so the shared connection can take
            ' later commands.
            If Rc IsNot Nothing Then Rc.Close()
            Rc = Nothing
            Me.Cursor = Cursors.Default
        End Try


        ' The totals row is added even when the query returns nothing. Its label goes in the
        ' branch column and its Afectable cell stays empty.
        Grid.Rows.Add("", "", "TOTAL :", "", FormatNumber(TotalSaldoIni, 2), FormatNumber(TotalDebeMes, 2), FormatNumber(TotalHaberMes, 2), FormatNumber(TotalMovimientoNeto, 2), FormatNumber(TotalSaldoFin, 2), FormatNumber(TotalSaldoAcreedor, 2))
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightCyan

        ' The count includes branch detail rows.
        Text = "Relación de Cuentas Contables (" & I & ")"

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub TxtCuentaInicial_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaInicial.LostFocus

        TxtNombreCuentaInicial.Text = TraeNomCuentaCtb(Trim(Glb_Id_Empresa), Trim(TxtCuentaInicial.Text))

    End Sub

    Private Sub TxtCuentaFinal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaFinal.LostFocus

        TxtNombreCuentaFinal.Text = TraeNomCuentaCtb(Trim(Glb_Id_Empresa), Trim(TxtCuentaFinal.Text))

    End Sub

    ''' <summary>
    ''' The picker returns its choice through NumCuentaContable, which is cleared first so that a
    ''' blank value afterwards means nothing was picked. Focus then moves to the end account.
    ''' </summary>
    Private Sub BtnBuscaCuenta1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuscaCuenta1.Click
        'Busca Cuenta Contable
        NumCuentaContable = ""
        On Error Resume Next
        FrmSelCuentaContable.ShowDialog()
        If Trim(NumCuentaContable) <> "" Then
            TxtCuentaInicial.Text = NumCuentaContable
            TxtNombreCuentaInicial.Text = " " & TraeNomCuentaCtb(Trim(Glb_Id_Empresa), Trim(TxtCuentaInicial.Text))
            TxtCuentaFinal.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Same as the first picker, but it fills the end account and moves focus to the refresh
    ''' button.
    ''' </summary>
    Private Sub BtnBuscaCuenta2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuscaCuenta2.Click
        'Busca Cuenta Contable
        NumCuentaContable = ""
        On Error Resume Next
        FrmSelCuentaContable.ShowDialog()
        If Trim(NumCuentaContable) <> "" Then
            TxtCuentaFinal.Text = NumCuentaContable
            TxtNombreCuentaFinal.Text = " " & TraeNomCuentaCtb(Trim(Glb_Id_Empresa), Trim(TxtCuentaFinal.Text))
            cmdRefrescar.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clears the grid and account boxes before closing, so a reused instance opens empty.
    ''' </summary>
    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        Grid.Rows.Clear()
        TxtCuentaInicial.Text = ""
        TxtCuentaFinal.Text = ""
        TxtNombreCuentaInicial.Text = ""
        TxtNombreCuentaFinal.Text = ""
        Me.Close()

    End Sub


    Private Sub CboEjercicioConsulta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboEjercicioConsulta.LostFocus
        ' Any non-numeric year falls back to the current year before it reaches the query.
        If IsNumeric(CboEjercicioConsulta.Text) = False Then CboEjercicioConsulta.Text = Year(Date.Today)
    End Sub
    Private Sub Cmd_Analisis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Analisis.Click
        Analiza()
    End Sub

    Private Sub Grid_CellContentDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Grid.CellContentDoubleClick
        Analiza()
    End Sub

    ''' <summary>
    ''' More than one row means there is at least one data row besides the totals row. The totals
    ''' row's empty Afectable cell makes it fail the SI check.
    ''' </summary>
    Private Sub Analiza()
        If Grid.Rows.Count > 1 Then
            If Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColAfectable").Value) <> "SI" Then
                MsgBox("La Cuenta Que Deseas Analizar en Este Caso Debe Ser Afectable Para Contener Movimientos, Verifica Cuenta Contable Seleccionada", MsgBoxStyle.Exclamation, "Cuenta Contable NO Afectable")
                Exit Sub
            End If
            ' The last row, the totals row, is never sent to the analysis form.
            If Grid.CurrentCell.RowIndex < (Grid.Rows.Count - 1) Then
                FrmAnalisisAuxiliar.MdiParent = MdiPrincipal
                FrmAnalisisAuxiliar.WindowState = FormWindowState.Maximized
                FrmAnalisisAuxiliar.TxtCuentaInicial.Text = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColCuentaCtb").Value)
                FrmAnalisisAuxiliar.TxtNombreCuentaInicial.Text = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColNombreCuentaCtb").Value
                ' Summary rows carry a blank branch and branch rows carry their own branch.
                FrmAnalisisAuxiliar.CboSucursal.Text = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSucursal").Value)
                FrmAnalisisAuxiliar.CboEjercicioConsulta.Text = Trim(CboEjercicioConsulta.Text)
                FrmAnalisisAuxiliar.CboMesConsulta.Text = Trim(CboMesConsulta.Text)
                FrmAnalisisAuxiliar.Show()
            End If
        End If
    End Sub

    Private Sub Grid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellContentClick
        If Grid.CurrentCell.ColumnIndex = 0 Then Analiza()
    End Sub

    ''' <summary>
    ''' Uses the same query and sign rules as RellenaGrid but keeps every row, with no totals and no
    ''' colouring. It returns True only when rows came back, and any error jumps to lError.
    ''' </summary>
    Private Function GeneraReporterelacionCuentasCTB() As Boolean
        On Error GoTo lError

        Dim Sql As String
        Dim CuentaAnt As String

        Dim Rc As SqlClient.SqlDataReader    'DataReader
        Dim Cmd As SqlClient.SqlCommand      'SqlCommand
        Dim Cuenta As String, Nivel As String, Afectable As String
        Dim SaldoAnt As Decimal, MovtoNeto As Decimal, SaldoAct As Decimal, Mov As Decimal


        ' Establece Sql
        Sql = EstableceSql()
        GeneraReporterelacionCuentasCTB = False

        Cmd = New SqlClient.SqlCommand(Sql, Conexiones.Glb_cnnServer)
        AgregaParametros(Cmd)
        Rc = Cmd.ExecuteReader
        Cursor = Cursors.WaitCursor

        ' Clears rows left from an earlier report.
        DtRelCuentasCtb.Rows.Clear()

        If Rc.HasRows Then

            Do While Rc.Read

                If Mid$(UCase(Rc("naturaleza")), 1, 1) = "D" Then ' Inventario de Deudoras
                    SaldoAnt = Rc("saldo_ant")
                    SaldoAct = Rc("saldo_act")
                    Mov = 0
                    MovtoNeto = Rc("movto_neto")
                Else    'Eso Quiere Decir Que Es Una Acreedora
                    SaldoAnt = (Rc("saldo_ant") * -1)
                    SaldoAct = 0
                    Mov = Rc("saldo_act") * -1
                    MovtoNeto = (Rc("movto_neto") * -1)
                End If

                rowTemp = DtRelCuentasCtb.NewRow
                rowTemp("Id_CuentaCtb") = Trim(Rc("id_CuentaCtb"))
                rowTemp("Nombre") = Trim(Rc("Nombre"))
                ' Amounts are stored as formatted text with two decimals.
                rowTemp("SaldoAnterior") = FormatNumber(SaldoAnt, 2)
                rowTemp("DebeDelMes") = FormatNumber(Rc("Debe_Mes"), 2)
                rowTemp("HaberDelMes") = FormatNumber(Rc("Haber_Mes"), 2)
                rowTemp("MovimientoNeto") = FormatNumber(MovtoNeto, 2)
                rowTemp("SaldoDeudor") = FormatNumber(SaldoAct, 2)
                rowTemp("SaldoAcreedor") = FormatNumber(Mov, 2)

                Me.DtRelCuentasCtb.Rows.Add(rowTemp)

            Loop
            GeneraReporterelacionCuentasCTB = True
        End If

        Cursor = Cursors.Default
        Rc.Close()
        Rc = Nothing
        Exit Function
' Closes the reader when it exists, restores the cursor and reports the error, returning False.
lError:
        Cursor = Cursors.Default
        If Rc IsNot Nothing Then Rc.Close()
        Rc = Nothing
        GeneraReporterelacionCuentasCTB = False
        MsgBox(Err.Description, , "Error ( GeneraReporterelacionCuentasCTB)")

    End Function

    Private Sub BtnReporte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReporte.Click
        If GeneraReporterelacionCuentasCTB() = True Then
            Dim FrmR As New FrmReporte
            NombreReporteCrystal = "rptRelCuentasCtb.rpt"
            ' The report file is looked up under the reports folder, in a subfolder named after
            ' the application title.
            Reporte.Load(GlbRutaAccesoReportes & "\" & My.Application.Info.Title & "\" & NombreReporteCrystal)
            Reporte.SetDataSource(DtRelCuentasCtb)
            'Encabezado
            Reporte.DataDefinition.FormulaFields("Periodo").Text = "'" & UCase(pubMesLargo(CboMesConsulta.Text)) & " Del " & Trim(CboEjercicioConsulta.Text) & "'"
            FrmR.Visor.ReportSource = Reporte
            FrmR.WindowState = FormWindowState.Maximized
            FrmR.Show()
        End If
    End Sub
    Private Sub FrameAcciones_Enter(sender As Object, e As EventArgs) Handles FrameAcciones.Enter

    End Sub
End Class
