' Lets the user pick a company, fiscal year, month, account and level, and builds the SQL that
' reads that company's account balances for the year. Load fills the filter controls and defaults
' them to the current year, month and global company. The account box can be filled by typing or
' through the selection dialog; either way its name is looked up. EstableceSql reads the filter
' controls when called, and the refresh button triggers RellenaGrid.
Imports System.Data.Odbc

Public Class frmAnaAnualCtasCtb

    ''' <summary>
    ''' Shades the account columns pale yellow and the amount columns yellow, and right-aligns the
    ''' amounts.
    ''' </summary>
    Private Sub FormateaGrid()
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

    Private Sub frmAnaAnualCtasCtb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim i As Integer

        VOficina.btnMostrar(cmdRefrescar)
        FormateaGrid()

        'Agregando años previos
        For i = 1 To 10
            CboEjercicioConsulta.Items.Add(Year(Date.Today) - i)
        Next

        CboEjercicioConsulta.Text = CStr(Year(Date.Today))
        ' Pads the month to two digits, so March becomes "03".
        CboMesConsulta.Text = Format(Month(Date.Today), "00")
        pubRellenarCboEmpresas(CboEmpresaConsulta, False)
        CboEmpresaConsulta.Text = Glb_Id_Empresa

        CboNivel.SelectedIndex = 0
    End Sub

    Private Sub frmAnaMenAnualCtb_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        ' Any error from the resize is ignored, so sizing the form never raises one.
        On Error Resume Next

        SSTab.Height = Me.Height - FrameAcciones.Height - 40
    End Sub

    Private Sub TxtCuentaInicial_LostFocus(sender As Object, e As EventArgs) Handles TxtCuenta.LostFocus
        TxtNombreCuenta.Text = TraeNomCuentaCtb(Trim(CboEmpresaConsulta.Text), Trim(TxtCuenta.Text))
    End Sub

    Private Sub BtnBuscaCuenta1_Click(sender As Object, e As EventArgs) Handles BtnBuscaCuenta1.Click
        ' Cleared before the dialog opens, so if the dialog leaves it empty the account boxes stay
        ' unchanged.
        NumCuentaContable = ""

        On Error Resume Next

        FrmSelCuentaContable.ShowDialog()

        If Trim(NumCuentaContable) <> "" Then
            TxtCuenta.Text = NumCuentaContable
            ' Unlike LostFocus, this path adds a leading space before the name.
            TxtNombreCuenta.Text = " " & TraeNomCuentaCtb(Trim(CboEmpresaConsulta.Text), Trim(TxtCuenta.Text))
        End If
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        TxtCuenta.Text = ""
        TxtNombreCuenta.Text = ""

        CboNivel.SelectedIndex = 0
        Me.Close()
    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value stays inside its SQL literal, e.g. a'b becomes a''b.
    ''' </summary>
    Private Function SqlTexto(ByVal valor As String) As String
        Return Replace(valor, "'", "''")
    End Function

    ''' <summary>
    ''' Joins accounts and balances on account id, limits both tables to the selected company and
    ''' the balances to the selected year.
    ''' </summary>
    Private Function EstableceSql() As String
        Dim MiSql As String = ""

        MiSql &= " Select            "
        MiSql &= " C.id_cuentactb,   "
        MiSql &= " C.id_mayor,       "
        MiSql &= " C.nombre,         "
        MiSql &= " C.naturaleza,     "
        MiSql &= " C.nivel,          "
        MiSql &= " S.*               "
        MiSql &= " From CuentasCtb C, CtbSaldos S                                    "
        MiSql &= " Where S.id_cuentactb  = C.id_cuentactb                            "
        MiSql &= " And S.id_empresa      = '" & SqlTexto(Trim(CboEmpresaConsulta.Text)) & "'   "
        MiSql &= " And C.id_empresa      = '" & SqlTexto(Trim(CboEmpresaConsulta.Text)) & "'   "
        MiSql &= " And S.ejercicio       = '" & SqlTexto(Trim(CboEjercicioConsulta.Text)) & "' "

        ' A level above zero also filters on that level. In both branches, account text without %
        ' is a prefix, so 510 matches 510%, while text with % is used as typed. Empty text becomes
        ' Like '%', which matches every account.
        If Val(CboNivel.Text) > 0 Then
            If InStr(TxtCuenta.Text, "%") = 0 Then
                MiSql &= " And S.id_cuentactb Like '" & SqlTexto(Trim(TxtCuenta.Text)) & "%'   "
                MiSql &= " And C.nivel   = " & Trim(CboNivel.Text) & "               "
            Else
                MiSql &= " And C.nivel   = " & Trim(CboNivel.Text) & "              "
                MiSql &= " And S.id_Cuentactb Like '" & SqlTexto(Trim(TxtCuenta.Text)) & "'    "
            End If
        Else
            If InStr(TxtCuenta.Text, "%") > 0 Then
                MiSql &= " And S.id_cuentactb Like '" & SqlTexto(Trim(TxtCuenta.Text)) & "' "
            Else
                MiSql &= " And S.id_cuentactb Like '" & SqlTexto(Trim(TxtCuenta.Text)) & "%' "
            End If
        End If

        ' Rows come back sorted by account id.
        MiSql &= " Order By C.id_cuentactb"

        Return MiSql
    End Function

    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

End Class
