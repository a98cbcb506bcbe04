' Shows, in a grid, the balances of level-1 ledger accounts for one company and fiscal year, month
' by month up to a chosen month. On load the form styles the grid, fills the year, month and
' company combos, and shows only the columns up to the current month. The refresh button runs
' RellenaGrid, which reads accounts joined to their yearly balance rows and adds a row only for
' accounts with an opening balance or with any debit or credit in the months read. Leaving the
' month combo re-runs MostrarColumnas, so the visible columns follow the chosen month.
Imports System.Data.SqlClient

Public Class frmLibroMayorCTB
    Dim Id_Empresa As String
    Dim Empresa As String
    Dim Periodo As String
    Dim Ejercicio As Integer
    Dim Mes As Integer
    Dim TotMovto_Neto, Total, Cantidad As Decimal
    Dim Cuenta As String
    Dim Nombre As String
    Dim I As Integer
    Dim Debe(12) As Decimal
    Dim Haber(12) As Decimal
    ''' <summary>
    ''' Index 0 holds the opening balance (saldo_ant) and indexes 1 to 12 hold the monthly balances.
    ''' It is refilled for each row that RellenaGrid reads.
    ''' </summary>
    Dim Saldos(12) As Decimal
    Dim Saldo As Decimal
    Dim Movtoneto(12) As Decimal
    Dim MesCorto As String
    Dim NumCtas As Integer

    ''' <summary>
    ''' Columns are looked up by their designer names, so a renamed or missing column fails here at
    ''' run time. The id and opening-balance columns share one colour, and the twelve month columns
    ''' share another.
    ''' </summary>
    Private Sub FormateaGrid()
        Grid.Columns("ColId_CuentaCtb").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColSaldoInicial").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColSaldoEnero").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColSaldoFebrero").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColSaldoMarzo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColSaldoAbril").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColSaldoMayo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColSaldoJunio").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColSaldoJulio").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColSaldoAgosto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColSaldoSeptiembre").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColSaldoOctubre").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColSaldoNoviembre").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColSaldoDiciembre").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Grid.Columns("ColId_CuentaCtb").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColNombreCuentaCtb").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColSaldoInicial").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow

        Grid.Columns("ColSaldoEnero").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColSaldoFebrero").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColSaldoMarzo").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColSaldoAbril").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColSaldoMayo").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColSaldoJunio").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColSaldoJulio").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColSaldoAgosto").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColSaldoSeptiembre").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColSaldoOctubre").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColSaldoNoviembre").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColSaldoDiciembre").DefaultCellStyle.BackColor = Color.Yellow

        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)

    End Sub


    ''' <summary>
    ''' Each fragment keeps a leading or trailing space so the concatenated text stays valid SQL.
    ''' S.* supplies the saldo_ant, saldo_&lt;month&gt;, debe_&lt;month&gt; and haber_&lt;month&gt;
    ''' columns that RellenaGrid reads by name.
    ''' </summary>
    Private Function EstableceSql() As String
        EstableceSql = ""
        EstableceSql &= " Select            "
        EstableceSql &= " C.id_cuentactb ,  "
        EstableceSql &= " C.id_mayor,       "
        EstableceSql &= " C.nombre,         "
        EstableceSql &= " C.naturaleza,     "
        EstableceSql &= " C.nivel,          "
        EstableceSql &= " S.*                                   "
        EstableceSql &= " From CuentasCtb C, CtbSaldos S        "
        EstableceSql &= " Where S.id_cuentactb = C.id_cuentactb "
        EstableceSql &= " And   S.id_empresa = C.id_empresa     "
        EstableceSql &= " And   S.id_empresa = @Empresa "
        EstableceSql &= " And   C.id_empresa = @Empresa "
        EstableceSql &= " And   S.ejercicio  = @Ejercicio"
        EstableceSql &= " And   C.nivel      = '1'              "
        EstableceSql &= " Order By C.id_cuentactb               "
    End Function

    Public Sub RellenaGrid()
        ' Any failure jumps to L0, which closes the reader, restores the cursor and shows the
        ' error text.
        On Error GoTo L0

        Dim Sql As String = EstableceSql()
        Dim cmd As SqlCommand
        Dim Rs As SqlDataReader
        Dim MesIni As Integer
        Dim MesFin As Integer
        Dim R As Integer
        Dim Tabla As DataTable
        Dim DV As DataView
        Dim Titulo, Filtro As String
        Dim MuestraMes As Boolean
        Dim Cuantos As Integer
        Dim Fm As Integer

        Me.Cursor = Cursors.WaitCursor

        Barra.Value = 0

        Total = 0

        Cuantos = 0

        Grid.Rows.Clear()
        cmd = New SqlCommand(Sql, Conexiones.Glb_cnnServer())
        cmd.Parameters.AddWithValue("@Empresa", Trim(CboEmpresaConsulta.Text))
        ' The year is sent as trimmed combo text, not as an Integer.
        cmd.Parameters.AddWithValue("@Ejercicio", Trim(CboEjercicioConsulta.Text))
        Rs = cmd.ExecuteReader
        If Rs.HasRows Then
            Do While Rs.Read
                MuestraMes = False
                Saldos(0) = Rs.Item("saldo_ant")
                ' A nonzero opening balance alone is enough to show the account.
                If Saldos(0) <> 0 Then MuestraMes = True
                ' Example: saldo_ant = -1500 and Naturaleza begins with "a". UCase turns it into
                ' "A", so the grid shows 1,500.00.
                If UCase(Mid(Rs.Item("Naturaleza"), 1, 1)) = "A" Then
                    Saldos(0) = Saldos(0) * -1
                End If

                ' The month text converts implicitly, so "03" reads months 1 to 3. Column names
                ' come from pubMesCorto in lower case. Only a nonzero debit or credit makes a
                ' month count; a nonzero monthly balance alone does not.
                For Fm = 1 To CboMesConsulta.Text Step 1
                    MesCorto = LCase(pubMesCorto(Fm))
                    Saldos(Fm) = Rs.Item("saldo_" & MesCorto)
                    If Rs.Item("debe_" & MesCorto) <> 0 Or Rs.Item("haber_" & MesCorto) <> 0 Then
                        MuestraMes = True
                    End If
                    If UCase(Mid(Rs.Item("Naturaleza"), 1, 1)) = "A" Then
                        Saldos(Fm) = Saldos(Fm) * -1
                    End If
                Next
                If MuestraMes = True Then
                    ' Cells 0 to 2 are id, name and opening balance. Month Fm goes into cell Fm +
                    ' 2, so January is cell 3. MostrarColumnas relies on the same layout.
                    Grid.Rows.Add(Trim(Rs.Item("id_cuentactb")), Rs.Item("nombre"), FormatNumber(Saldos(0), 2))
                    Cuantos = Cuantos + 1
                    If Chk_SolounMes.Checked = False Then
                        For Fm = 1 To CboMesConsulta.Text Step 1
                            Grid.Rows(Grid.Rows.Count - 1).Cells(Fm + 2).Value = FormatNumber(Saldos(Fm), 2)
                        Next
                    Else
                        ' In one-month mode the selected month's balance goes into cell 3. For
                        ' example, month "05" puts May's balance in the first month column.
                        Grid.Rows(Grid.Rows.Count - 1).Cells(3).Value = FormatNumber(Saldos(CInt(CboMesConsulta.Text)), 2)
                    End If
                End If
            Loop
        End If
        Rs.Close()
        Rs = Nothing

        ' The count in the title is the number of rows added, not the number of rows read.
        Me.Text = Application.ProductName & " Libro Mayor  (" & Cuantos & ")"
        Me.Cursor = Cursors.Default
        Exit Sub
L0:
        ' Rs is still Nothing if the failure happened before ExecuteReader, hence the check.
        If Rs IsNot Nothing Then Rs.Close()
        Rs = Nothing

        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, , "Error (Error al Cargar Grid)")
    End Sub

    Private Sub CmdSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' f = 0 is the opening-balance column, which stays visible for any month of 0 or more. With
    ''' month "03", columns 2 to 5 are shown and 6 to 14 are hidden.
    ''' </summary>
    Private Sub MostrarColumnas()
        For f = 0 To 12
            If f <= CInt(CboMesConsulta.Text) Then
                Grid.Columns(f + 2).Visible = True
            Else
                Grid.Columns(f + 2).Visible = False
            End If

        Next
    End Sub

    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    Private Sub frmLibroMayorCTB_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        VOficina.btnMostrar(cmdRefrescar)

        FormateaGrid()

        ' Only the ten previous years are listed. The current year is set below as text and is not
        ' a list item.
        For Gf = 1 To 10
            CboEjercicioConsulta.Items.Add(Year(Date.Today) - Gf)
        Next

        CboEjercicioConsulta.Text = Year(Date.Today)
        ' The month is written with two digits, e.g. 7 becomes "07", and the code reading it
        ' converts it back to a number.
        CboMesConsulta.Text = Format(Month(Date.Today), "00")

        '**********************   RUTINA PARA RECORRER TODAS LAS EMPRESAS  ***********************
        pubRellenarCboEmpresas(CboEmpresaConsulta, False)
        CboEmpresaConsulta.Text = NetVariables.Glb_Id_Empresa


        ' Makes the visible columns match the default month before any data is loaded.
        MostrarColumnas()

    End Sub

    Private Sub frmLibroMayorCTB_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        ' Errors from the layout change are ignored, so resizing never shows a message.
        On Error Resume Next

        ' The tab control takes the form height left below FrameConsultas, minus a 40-pixel
        ' margin.
        SSTab.Height = Me.Height - FrameConsultas.Height - 40

    End Sub

    ''' <summary>
    ''' Only column visibility changes here. The data is not reloaded until refresh is pressed, and
    ''' the columns update on leaving the combo rather than on each selection.
    ''' </summary>
    Private Sub CboMesConsulta_LostFocus(sender As Object, e As EventArgs) Handles CboMesConsulta.LostFocus
        MostrarColumnas()


    End Sub
End Class
