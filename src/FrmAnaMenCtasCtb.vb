' Monthly account analysis form: it lists, per accounting account and branch, the previous month's
' balance, the previous and current month's net movements, the current balance and that balance as
' a share of the level-1 account above it. The refresh button calls RellenaGrid, which first calls
' EstableceSql to build the query text and refill the shared ParamsSql list, then runs both on
' Glb_cnnServer. RellenaGrid then fills the grid row by row, adds to the total fields and appends
' a total row. The other handlers fill the filters, look up account names and check the chosen
' level against the account.
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Public Class FrmAnaMenCtasCtb
    Dim Boton_Salir As Boolean
    Dim Id_Empresa As String, Empresa As String
    Dim Periodo As String
    Dim Ejercicio As Integer
    Dim Mes As Integer


    ''' <summary>
    ''' Running totals of the shown rows. RellenaGrid resets them before each fill and writes them
    ''' into the final TOTAL row.
    ''' </summary>
    Dim TotSaldo_Ant As Decimal
    Dim TotNeto_Ant As Decimal
    Dim TotMovto_Neto As Decimal
    Dim Tot_SaldoAct As Decimal
    Dim Tot_PorcMayor As Decimal

    ''' <summary>
    ''' Per-row amounts after the sign change for the account's nature. RellenaGrid resets them
    ''' before each fill.
    ''' </summary>
    Dim Movtoneto As Decimal
    Dim SaldoAnt As Decimal
    Dim SaldoAct As Decimal
    Dim Cantidad As Decimal

    Dim Expresado As String
    ''' <summary>
    ''' Current balance of the most recent level-1 row read. Each following row is divided by it
    ''' until the next level-1 row arrives.
    ''' </summary>
    Dim Mayor As Decimal

    ''' <summary>
    ''' Filled by EstableceSql and read by RellenaGrid, so EstableceSql must run first. Each call
    ''' replaces the list so parameters never pile up between refreshes.
    ''' </summary>
    Dim ParamsSql As New List(Of SqlParameter)

    Private Sub FormateaGrid()
        '...Formatea Grid
        Grid.Columns("ColCuenta").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColNombreCuentaCtb").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColMesActual").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColPorcSMayor").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColPorElMesAnt").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColSaldoActual").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColSaldoMesAnt").DefaultCellStyle.BackColor = Color.Yellow

        Grid.Columns("ColMesActual").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColPorcSMayor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColPorElMesAnt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColSaldoActual").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColSaldoMesAnt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub

    Private Sub frmAnaMenCtasCtb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Contador As Integer

        Call btnMostrar(cmdRefrescar)

        FormateaGrid()

        ' The year list holds the ten years before the current one. The text is then set to the
        ' current year itself.
        For Contador = 1 To 10 Step 1
            CboEjercicioConsulta.Items.Add(Year(Today) - Contador)
        Next

        Me.CboEjercicioConsulta.Text = Year(Today)
        Me.CboMesConsulta.Text = Format(Month(Today), "00")

        pubRellenarCboSucursales(Me.cboSucursal, True, Glb_TipoSucursales_Contabilidad)

        CboNivel.SelectedIndex = 0
    End Sub

    Private Sub frmAnaMenCtasCtb_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        ' Keeps the tab control in the height left above the actions frame, with a 40-pixel
        ' margin. Errors from the resize are ignored.
        Me.SSTab.Height = Me.Height - Me.FrameAcciones.Height - 40
    End Sub

    Private Sub TxtidMayor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtidMayor.LostFocus
        Me.TxtNombreCuenta.Text = TraeNomCuentaCtb(VB.Trim(Glb_Id_Empresa), VB.Trim(Me.TxtidMayor.Text))
    End Sub

    Private Sub BtnBuscaCuenta1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuscaCuenta1.Click
        ' Clearing the shared value first means a dialog closed without a choice leaves it empty,
        ' so the text boxes stay unchanged.
        NumCuentaContable = ""
        On Error Resume Next
        FrmSelCuentaContable.ShowDialog()
        If VB.Trim(NumCuentaContable) <> "" Then
            Me.TxtidMayor.Text = NumCuentaContable
            Me.TxtNombreCuenta.Text = " " & TraeNomCuentaCtb(VB.Trim(Glb_Id_Empresa), VB.Trim(Me.TxtidMayor.Text))
        End If
    End Sub

    Private Function EstableceSql() As String
        Dim Sql As String
        Dim MesAnt As Integer
        Dim NombreMes As String, NombreMesAnt As String

        ' Starts a fresh list, so only the filters chosen in this call become parameters.
        ParamsSql = New List(Of SqlParameter)

        Sql = ""
        Sql = Sql & " Select            "
        Sql = Sql & " C.id_cuentactb,   "
        Sql = Sql & " S.id_sucursal,   "
        Sql = Sql & " C.id_mayor,       "
        Sql = Sql & " C.nombre,         "
        Sql = Sql & " C.naturaleza,     "
        Sql = Sql & " C.nivel,          "

        Dim MesConsulta As Integer = CInt(CboMesConsulta.Text)
        MesAnt = MesConsulta - 1

        NombreMes = VB.LCase(pubMesCorto(MesConsulta))

        ' For January there is no earlier month column. The "ant" suffix columns supply the
        ' previous-period values instead.
        If MesAnt = 0 Then
            NombreMesAnt = "ant"
        Else
            NombreMesAnt = VB.LCase(pubMesCorto(MesAnt))
        End If

        ' Column names are built from the lowercased short month name. For example, month 3 reads
        ' Saldo_ and Debe_/haber_ columns for month 2 as the previous month, and for month 3 as
        ' the current one.
        Sql = Sql & " Saldo_" & NombreMesAnt & " AS saldo_ant1,                              "
        Sql = Sql & " Debe_" & NombreMesAnt & " - haber_" & NombreMesAnt & " AS movto_netoant,    "

        Sql = Sql & " Debe_" & NombreMes & " - haber_" & NombreMes & " AS movto_neto,       "

        Sql = Sql & " Saldo_" & NombreMes & " As Saldo_act                                "

        Sql = Sql & " From CuentasCtb C, CtbSaldos S                                    "

        Sql = Sql & " Where S.id_cuentactb = C.id_cuentactb                             "

        Sql = Sql & " And S.Id_empresa = @IdEmpresa        "
        Sql = Sql & " And C.Id_empresa = @IdEmpresa        "
        ParamsSql.Add(New SqlParameter("@IdEmpresa", VB.Trim(Glb_Id_Empresa)))

        ' A selected value of "0" means all branches, so no branch filter is added.
        If Me.cboSucursal.SelectedValue.ToString.Trim <> "0" Then
            Sql = Sql & " And S.Id_Sucursal = @IdSucursal "
            ParamsSql.Add(New SqlParameter("@IdSucursal", VB.Trim(Me.cboSucursal.Text)))
        End If

        Sql = Sql & " And S.Ejercicio  = @Ejercicio      "
        ParamsSql.Add(New SqlParameter("@Ejercicio", VB.Trim(CboEjercicioConsulta.Text)))

        ' A level of 1 keeps only level-1 accounts. A higher level also keeps level 1 because
        ' RellenaGrid needs those rows to set the percentage base. Level 0 adds no filter.
        If CInt(CboNivel.Text) > 0 Then
            If CInt(CboNivel.Text) < 2 Then
                Sql = Sql & " And C.nivel = @Nivel"
            Else
                Sql = Sql & " And (C.nivel = 1 Or C.nivel = @Nivel)  "
            End If
            ParamsSql.Add(New SqlParameter("@Nivel", VB.Trim(CboNivel.Text)))
        End If

        If Len(VB.Trim(TxtidMayor.Text)) > 0 Then
            ' Text with a % is matched as a prefix with LIKE. Any other text must match the
            ' account id exactly.
            If InStr((TxtidMayor.Text), "%") Then
                Sql = Sql & " And S.id_cuentactb LIKE @Cuenta + '%' "
            Else
                Sql = Sql & " And S.id_cuentactb = @Cuenta          "
            End If
            ParamsSql.Add(New SqlParameter("@Cuenta", VB.Trim(TxtidMayor.Text)))
        End If

        ' Ordering by account id is what places each level-1 row ahead of the rows whose
        ' percentage uses it.
        Sql = Sql & " Order By C.id_cuentactb"

        EstableceSql = Sql
    End Function

    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        Call RellenaGrid()
    End Sub

    Public Sub RellenaGrid()
        Dim Reg As SqlDataReader
        Dim Sql As String
        Dim Cmm As SqlCommand
        Dim Contador As Integer

        Dim movtoNetoAnt As Decimal
        ' This local Double hides the Decimal field of the same name.
        Dim Cantidad As Double

        ' Any failure, including a non-numeric month or level in EstableceSql, jumps to L0. There
        ' the reader is closed, the cursor restored and the error shown.
        On Error GoTo L0
        Sql = EstableceSql()

        Me.Cursor = Cursors.WaitCursor

        TotSaldo_Ant = 0
        TotNeto_Ant = 0
        TotMovto_Neto = 0
        Tot_SaldoAct = 0
        Tot_PorcMayor = 0

        Movtoneto = 0
        SaldoAnt = 0
        SaldoAct = 0
        Mayor = 0

        Grid.Rows.Clear()

        Cmm = New SqlCommand(Sql, Glb_cnnServer)
        Cmm.Parameters.AddRange(ParamsSql.ToArray())
        Reg = Cmm.ExecuteReader

        If Reg.HasRows = True Then
            Do While Reg.Read() = True

                ' Natures starting with "D" keep the stored sign. Every other nature is negated,
                ' so balances of either nature appear positive in their normal state.
                If VB.Mid(UCase(Reg("naturaleza")), 1, 1) = "D" Then
                    SaldoAnt = Reg("saldo_ant1")
                    SaldoAct = Reg("saldo_act")
                    Movtoneto = Reg("movto_neto")
                    movtoNetoAnt = Reg("movto_netoant")
                Else
                    SaldoAnt = Reg("saldo_ant1") * -1
                    SaldoAct = Reg("saldo_act") * -1
                    Movtoneto = Reg("movto_neto") * -1
                    movtoNetoAnt = Reg("movto_netoant") * -1
                End If

                ' Example: a level-1 row with nature "A" and saldo_act -5000 gives Mayor = 5000. A
                ' later row with saldo_act -1250 and the same nature gives 1250 / 5000 = 0.25,
                ' shown as 25%.
                If Reg("nivel") = 1 Then
                    If VB.Mid(UCase(Reg("naturaleza")), 1, 1) = "D" Then
                        Mayor = Reg("saldo_act")
                    Else
                        Mayor = Reg("saldo_act") * -1
                    End If
                End If

                ' Without a nonzero level-1 balance yet, the percentage is 0 rather than a
                ' division by zero.
                If Mayor <> 0 Then
                    Cantidad = SaldoAct / Mayor
                Else
                    Cantidad = 0
                End If

                ' Rows whose four amounts are all zero are skipped. They are neither shown,
                ' totalled nor counted.
                If SaldoAnt <> 0 Or movtoNetoAnt <> 0 Or Movtoneto <> 0 Or SaldoAct <> 0 Then
                    Grid.Rows.Add(Reg("id_cuentactb"), Reg("Id_sucursal"), Reg("nombre"), FormatNumber(SaldoAnt, 2), FormatNumber(movtoNetoAnt, 2), FormatNumber(Movtoneto, 2), FormatNumber(SaldoAct, 2), FormatPercent(Cantidad))

                    TotSaldo_Ant = TotSaldo_Ant + SaldoAnt
                    TotNeto_Ant = TotNeto_Ant + movtoNetoAnt
                    TotMovto_Neto = TotMovto_Neto + Movtoneto
                    Tot_SaldoAct = Tot_SaldoAct + SaldoAct


                    Contador = Contador + 1
                End If

                ' Contador rises by at most one per row, so Value never exceeds the Maximum set on
                ' the previous row.
                Me.Barra.Value = Contador
                Me.Barra.Maximum = Contador + 1
            Loop
        End If
        Me.Barra.Value = Barra.Maximum
        Me.Cursor = Cursors.Default

        Reg.Close()
        Reg = Nothing
        Grid.Rows.Add("TOTAL :", "", "", FormatNumber(TotSaldo_Ant, 2), FormatNumber(TotNeto_Ant, 2), FormatNumber(TotMovto_Neto, 2), FormatNumber(Tot_SaldoAct, 2), FormatPercent(Tot_PorcMayor))
        Me.Grid.Rows(Me.Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightCyan

        ' The title shows how many account rows were shown, not counting the total row.
        Me.Text = Application.ProductName & " Análisis Mensual de Cuentas (" & Contador & ")"
        Exit Sub

L0:
        If Not Reg Is Nothing Then
            Reg.Close()
            Reg = Nothing
        End If
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error (Error al Cargar Grid)")
    End Sub

    Private Sub CboNivel_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboNivel.LostFocus
        Dim Reg As SqlDataReader
        Dim Sql As String
        Dim Cmm As SqlCommand
        Dim NumNivel As Integer

        On Error GoTo L0
        ' An empty account field stops the check with a message every time the level combo loses
        ' focus.
        If Trim(Me.TxtidMayor.Text) = "" Then
            MsgBox("El Campo no Debe Estar Vacío", MsgBoxStyle.Information, "Cuenta de Mayor")
            Exit Sub
        End If

        NumNivel = 0
        Sql = ""
        Sql = Sql & " Select            "
        Sql = Sql & " Nivel             "
        Sql = Sql & " From cuentasctb   "
        Sql = Sql & " Where id_cuentactb"
        Sql = Sql & " Like @Cuenta + '%'"
        Sql = Sql & " Order By Nivel    "

        Cmm = New SqlCommand(Sql, Glb_cnnServer)
        Cmm.Parameters.AddWithValue("@Cuenta", VB.Trim(Me.TxtidMayor.Text))
        ' Rows come ordered by level, so after the loop NumNivel holds the deepest level among
        ' accounts starting with the typed text. For example, if the deepest is 3, choosing level
        ' 4 warns and returns focus.
        Reg = Cmm.ExecuteReader

        If Reg.HasRows = True Then
            Do While Reg.Read() = True
                NumNivel = Trim(Reg("Nivel"))
            Loop
            If NumNivel < CInt(Me.CboNivel.Text) Then
                MsgBox("El nivel No corresponde a la Cuenta de Mayor", MsgBoxStyle.Information, "Nivel de la Cuenta")
                Me.CboNivel.Focus()
            End If
        Else
            MsgBox("No Se Encontraron Registros", MsgBoxStyle.Information, "Búsqueda de Niveles")
        End If

        Reg.Close()
        Reg = Nothing
        Exit Sub

L0:
        If Not Reg Is Nothing Then
            Reg.Close()
            Reg = Nothing
        End If
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( Busqueda de Niveles )")
    End Sub

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        ' Clears the filters before closing.
        Me.TxtidMayor.Text = ""
        Me.TxtNombreCuenta.Text = ""
        Me.CboNivel.SelectedIndex = 0
        Me.Close()
    End Sub

End Class
