' Shows a trial balance for the current company, a chosen year and a chosen month in a grid.
' Refresh calls Rellena_Grid, which first reruns the balance reprocess for months 1 to 12 of that
' year. It then runs the query built by EstableceSql, which joins CuentasCtb with CtbSaldos and
' reads the previous-month and selected-month balance columns. Each row is signed and placed by
' account nature, and a TOTAL row comes last. A separate thread shows a loading box during both
' phases; it is created anew and aborted around each phase.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices.Marshal

Public Class frmBalanzaFechas

    Dim sql2 As String
    Dim SqlCriterio As String
    Dim Id_Empresa As String
    Dim Empresa As String
    Dim CtaInicial As String
    Dim CtaFinal As String
    Dim Periodo As String
    Dim Boton_Cancelar As Boolean
    Dim Accion As Integer
    Dim I As Integer
    Dim Ejercicio As Integer
    Dim Mes As Integer

    ''' <summary>
    ''' Colours and right-aligns columns by name. If a column name is missing, the handler shows a
    ''' message instead of throwing. Load calls this before it fills the combos.
    ''' </summary>
    Private Sub FormateaGrid()
        On Error GoTo L0
        With Grid
            .Columns("ColCuentaCtb").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            .Columns("ColNombreCuentaCtb").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            .Columns("ColDebeDelMes").DefaultCellStyle.BackColor = Color.Yellow
            .Columns("ColHaberDelMes").DefaultCellStyle.BackColor = Color.Yellow
            .Columns("ColMovimientoNeto").DefaultCellStyle.BackColor = Color.Yellow
            .Columns("ColSaldoAcreedor").DefaultCellStyle.BackColor = Color.Yellow
            .Columns("ColSaldoAnterior").DefaultCellStyle.BackColor = Color.Yellow
            .Columns("ColSaldoDeudor").DefaultCellStyle.BackColor = Color.Yellow

            .Columns("ColDebeDelMes").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColHaberDelMes").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColMovimientoNeto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColSaldoAcreedor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColSaldoAnterior").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColSaldoDeudor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
        End With
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( FormateaGrid )")
    End Sub

    ''' <summary>
    ''' A started Thread cannot be restarted, so Rellena_Grid builds a new Thread from this delegate
    ''' before each phase.
    ''' </summary>
    Dim procesoLoading As System.Threading.ThreadStart = New System.Threading.ThreadStart(AddressOf Conexiones.MostrarBoxLoading)
    Dim hiloLoading As System.Threading.Thread

    Private Function EstableceSql() As String
        Dim Sql As String
        Sql = ""
        Sql = Sql & " Select            "
        Sql = Sql & " C.id_empresa,     "
        Sql = Sql & " C.id_cuentactb,   "
        Sql = Sql & " C.id_mayor,       "
        Sql = Sql & " C.nombre,         "
        Sql = Sql & " C.naturaleza,     "

        Dim MesAnterior As Integer
        Dim MesAnteriorStr As String
        ' This local hides the class field of the same name, so the field is not read here.
        Dim CtaFinal As String
        ' Pads to 20 characters with 9s so the upper bound covers every sub-account under the
        ' typed prefix. For example, "1101" becomes 1101 followed by sixteen 9s. Empty input gives
        ' twenty 9s, so the check further down is always true and an upper bound is always
        ' applied.
        CtaFinal = TxtCuentaFinal.Text & "99999999999999999999"
        CtaFinal = Mid$(CtaFinal, 1, 20)
        ' A non-numeric month makes CInt fail here, and the error reaches Rellena_Grid's handler.
        Dim MesActual As Integer = CInt(Trim(CboMesConsulta.Text))
        MesAnterior = MesActual - 1
        LCase(Conexiones.pubMesCorto(MesActual))
        ' Month 1 has no earlier month column, so it reads Saldo_ant as the opening balance. For
        ' month 03, it reads Saldo_ plus the lower-cased short name of month 2 as saldo_ant1, and
        ' month 3 as saldo_act.
        If MesAnterior = 0 Then
            MesAnteriorStr = "ant"
        Else
            MesAnteriorStr = LCase(Conexiones.pubMesCorto(MesAnterior))
        End If

        Sql = Sql & " Saldo_" & MesAnteriorStr & " AS saldo_ant1,  "
        ' These three are literal zeros, so those grid columns and their totals show 0.00.
        Sql = Sql & " 0.00  AS debe_mes,                    "
        Sql = Sql & " 0.00  AS haber_mes,                   "
        Sql = Sql & " 0.00  AS movto_neto,                  "
        Sql = Sql & " Saldo_" & LCase(Conexiones.pubMesCorto(MesActual)) & " AS saldo_act    "
        Sql = Sql & " From CuentasCtb C, CtbSaldos S        "
        Sql = Sql & " Where S.id_cuentactb = C.id_cuentactb "
        Sql = Sql & " And S.Id_empresa = C.id_empresa       "
        Sql = Sql & " And C.Id_empresa = @Id_Empresa  "
        Sql = Sql & " And S.Ejercicio  = @Ejercicio      "
        If OptSumarizada.Checked = True Then
            ' In the summarized view, only accounts that are their own mayor are kept.
            Sql = Sql & " And C.id_cuentactb = C.id_mayor "
        End If
        If Len(Trim(TxtCuentaInicial.Text)) > 0 Then
            ' A % in the initial account switches from a lower bound to a LIKE pattern.
            If InStr(TxtCuentaInicial.Text, "%") > 0 Then
                Sql = Sql & " And S.id_cuentactb Like (@CtaInicial)   "
            Else
                Sql = Sql & " And S.id_cuentactb >= @CtaInicial         "
            End If
        End If
        If Len(Trim(CtaFinal)) > 0 Then
            ' The % test uses the padded text. Rellena_Grid passes the unpadded text in that case,
            ' so the pattern is exactly what was typed.
            If InStr(CtaFinal, "%") > 0 Then
                Sql = Sql & " And S.id_cuentactb LIKE @CtaFinal "
            Else
                Sql = Sql & " And S.id_cuentactb <= @CtaFinal "
            End If
        End If

        Sql = Sql & " Order By C.id_cuentactb   "

        EstableceSql = Sql

    End Function

    ''' <summary>
    ''' The reprocess runs first so the Saldo_ columns read afterwards are current. Then the rows
    ''' are read, converted by nature and totalled.
    ''' </summary>
    Private Sub Rellena_Grid()
        On Error GoTo L0
        Dim rst As SqlDataReader
        Dim Cmd As SqlCommand

        hiloLoading = New System.Threading.Thread(procesoLoading)
        Conexiones.Glb_cnnServer().Dispose()
        MsgBox("Se comenzara reproceso de saldos para mostrar la informacion actualizada ", MsgBoxStyle.Information, "Atencion")
        hiloLoading.Start()
        ' Reprocesses months 1 to 12 of the selected year for the current company. The loading box
        ' is aborted whatever the result, and only success is announced.
        If Conexiones.SP_Reproceso_ra_SALDOSCTB(NetVariables.Glb_Id_Empresa, CboEjercicioConsulta.Text(), 1, 12) Then
            hiloLoading.Abort()
            MsgBox("Proceso Terminado", MsgBoxStyle.Information, "Regenera Saldos Contables")
        Else
            hiloLoading.Abort()
        End If

        Conexiones.Glb_cnnServer().Dispose()
        MsgBox("Se cargara informacion a mostrar", MsgBoxStyle.Information, "Atencion")
        hiloLoading = New System.Threading.Thread(procesoLoading)
        hiloLoading.Start()

        Dim Sql As String
        Sql = EstableceSql()

        Me.Cursor = Cursors.WaitCursor
        Dim I As Integer
        Dim saldo_ant As Decimal
        Dim debe_mes As Decimal
        Dim haber_mes As Decimal
        Dim movto_neto As Decimal
        Dim total_deudor As Decimal
        Dim total_acreedor As Decimal
        saldo_ant = 0
        debe_mes = 0
        haber_mes = 0
        movto_neto = 0
        total_deudor = 0
        total_acreedor = 0

        I = 0
        Grid.Rows.Clear()
        Barra.Value = 0
        Cmd = New SqlCommand(Sql, Conexiones.Glb_cnnServer())
        Cmd.Parameters.AddWithValue("@Id_Empresa", Trim(NetVariables.Glb_Id_Empresa))
        Cmd.Parameters.AddWithValue("@Ejercicio", Trim(CboEjercicioConsulta.Text))
        Cmd.Parameters.AddWithValue("@CtaInicial", Trim(TxtCuentaInicial.Text))
        ' Repeats EstableceSql's padding so this value matches the bound it chose.
        Cmd.Parameters.AddWithValue("@CtaFinal", If(InStr(TxtCuentaFinal.Text, "%") > 0, Trim(TxtCuentaFinal.Text), Trim(Mid$(TxtCuentaFinal.Text & "99999999999999999999", 1, 20))))
        Dim saldo_deudor As Decimal
        Dim saldo_acreedor As Decimal
        Dim movto_div As Decimal
        Dim saldo_div As Decimal
        rst = Cmd.ExecuteReader
        If rst.HasRows = True Then
            While rst.Read
                ' Totals include only rows whose trimmed id is four characters long. Longer ids
                ' appear in the grid but are left out of the TOTAL row. This total adds saldo_ant1
                ' unsigned, unlike the debtor and creditor totals.
                If Len(Trim(rst("id_cuentactb"))) = 4 Then
                    saldo_ant = saldo_ant + rst("saldo_ant1")
                    movto_neto = movto_neto + rst("movto_neto")
                End If

                ' A nature starting with D, in any case, keeps stored signs and puts the balance
                ' in the debtor column. Any other nature flips signs and puts it in the creditor
                ' column. For example, a creditor balance stored as -500 shows as 500.00.
                If Mid(UCase(rst("naturaleza")), 1, 1) = "D" Then
                    saldo_div = CDec(rst("saldo_ant1"))
                    saldo_deudor = CDec(rst("saldo_act"))
                    saldo_acreedor = 0
                    movto_div = CDec(rst("movto_neto"))
                Else
                    saldo_div = rst("saldo_ant1") * -1
                    saldo_deudor = 0
                    saldo_acreedor = rst("saldo_act") * -1
                    movto_div = rst("movto_neto") * -1
                End If
                Grid.Rows.Add(rst("id_cuentactb"), Trim(rst("Nombre")), FormatNumber(saldo_div, 2), FormatNumber(rst("debe_mes"), 2), FormatNumber(rst("haber_mes"), 2), FormatNumber(movto_div, 2), FormatNumber(saldo_deudor, 2), FormatNumber(saldo_acreedor, 2))
                ' Cells 6 and 7 are the debtor and creditor columns, by the order used in
                ' Rows.Add. A negative value after sign conversion is shaded pink.
                If saldo_deudor < 0 Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells(6).Style.BackColor = Color.LightPink
                End If
                If saldo_acreedor < 0 Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells(7).Style.BackColor = Color.LightPink
                End If
                If Len(Trim(rst("id_cuentactb"))) = 4 Then
                    debe_mes = debe_mes + rst("debe_mes")
                    haber_mes = haber_mes + rst("haber_mes")
                    total_deudor = total_deudor + saldo_deudor
                    total_acreedor = total_acreedor + saldo_acreedor
                End If
                I = I + 1
                ' The row count is not known in advance, so the maximum grows with each row and
                ' Value stays equal to I.
                Barra.Maximum = I
                Barra.Value = Barra.Value + 1

            End While

        Else
            ' With no rows, only this message appears, and the TOTAL row of zeros is still added
            ' below.
            Me.Cursor = Cursors.Default
            MsgBox("No se Encontraron Registros de los Saldos Contables", MsgBoxStyle.Information, "Búsqueda de Saldos Contables")
        End If

        Barra.Value = Barra.Maximum

        ' The TOTAL row is always appended. It is not counted in I, which is the number shown in
        ' the caption.
        Grid.Rows.Add("TOTAL :", "", FormatNumber(saldo_ant, 2), FormatNumber(debe_mes, 2), FormatNumber(haber_mes, 2), FormatNumber(movto_neto, 2), FormatNumber(total_deudor, 2), FormatNumber(total_acreedor, 2))

        If OptSumarizada.Checked = True Then
            Me.Text = Application.ProductName & " Balanza de Comprobación Sumarizada" & " (" & I & ")"
        Else
            Me.Text = Application.ProductName & " Balanza de Comprobación Detallada" & " (" & I & ")"
        End If
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightCyan

        Me.Cursor = Cursors.Default
        rst.Close()
        Cmd.Dispose()
        rst = Nothing
        hiloLoading.Abort()
        Exit Sub
L0:
        ' Any failure in either phase lands here, including a bad month in EstableceSql. The
        ' loading thread is stopped and the reader closed if it was opened.
        hiloLoading.Abort()
        If rst IsNot Nothing Then rst.Close()
        rst = Nothing
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error (Error al Cargar Grid)")
    End Sub

    Private Sub Cmd_Reporte_Click()
    End Sub

    Private Sub Cmd_Analisis_Click(ByVal Index As Integer)

    End Sub



    Private Sub cmdRefrescar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click

        Rellena_Grid()

    End Sub



    ''' <summary>
    ''' The year list holds the previous ten years. The current year is set as text even though it
    ''' is not in the list. The month is shown as two digits, matching what CInt reads in
    ''' EstableceSql.
    ''' </summary>
    Private Sub frmBalanzaFechas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormateaGrid()
        For I As Integer = 1 To 10
            CboEjercicioConsulta.Items.Add(Year(Date.Today) - I)
        Next
        CboEjercicioConsulta.Text = Year(Date.Today)
        CboMesConsulta.Text = Format(Month(Date.Today), "00")

    End Sub

    Private Sub frmBalanzaCom_SizeChanged(sender As Object, e As EventArgs)
        ' Resize errors are ignored so the form keeps running.
        On Error Resume Next
        SSTab.Height = Me.Height - FrameAcciones.Height - 40
    End Sub

    Private Sub TxtCuentaInicial_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCuentaInicial.LostFocus
        ' The account name is looked up with the company text from MdiPrincipal.CboEmpresas, while
        ' the query filters by NetVariables.Glb_Id_Empresa.
        TxtNombreCuentaInicial.Text = Conexiones.TraeNomCuentaCtb(Trim(MdiPrincipal.CboEmpresas.Text), Trim(TxtCuentaInicial.Text))
    End Sub

    Private Sub TxtCuentaFinal_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCuentaFinal.LostFocus
        TxtNombreCuentaFinal.Text = Conexiones.TraeNomCuentaCtb(Trim(MdiPrincipal.CboEmpresas.Text), Trim(TxtCuentaFinal.Text))
    End Sub

    Private Sub CboEjercicioConsulta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboEjercicioConsulta.LostFocus
        ' A non-numeric year is reset to the current year, so @Ejercicio and the reprocess call
        ' receive a number.
        If IsNumeric(CboEjercicioConsulta.Text) = False Then
            CboEjercicioConsulta.Text = Year(Date.Today)
        End If
    End Sub

    Private Sub BtnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnReporte.Click

    End Sub

    ''' <summary>
    ''' This is a second Load handler, so both handlers run when the form loads.
    ''' </summary>
    Private Sub frmBalanzaFechas_Load_1(sender As Object, e As EventArgs) Handles MyBase.Load
        VOficina.btnMostrar(Me.cmdRefrescar)
    End Sub
    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub
End Class
