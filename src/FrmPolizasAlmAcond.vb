' Loads pre-built accounting entries for the chosen company, branch and date range through
' SP_GeneraPre_PolizaAcondicionamiento, shows them in a grid with a closing TOTALES row, and posts
' them through SP_Genera_PolizaxMovto. On load the form formats the grid, fills the branch combo
' and builds the columns of dtDetallePoliza. Refresh runs RellenaGrid, which fills that table,
' sums debit and credit, and enables the save button only when the sums match. The save button
' sends the same table on and empties it when the call succeeds. CellPainting colours rows and
' cells from the bound data.
Imports System.Data.SqlClient
Public Class FrmPolizasAlmAcond
    Private Clave As String
    Private ValClave As String
    Private Cuenta As String
    Private Agrupar As String
    Private AutoNumSuc As String
    Private CuentaCcosto As String
    Private DebeHaberCcosto As String
    Private ValAnt As Boolean
    Private Sw_Pasa As Boolean
    Private OrdenCcosto As Integer
    ''' <summary>
    ''' Running debit and credit totals. RellenaGrid overwrites them from the table, and
    ''' Total_Poliza adds to them, so their value depends on which of the two ran last.
    ''' </summary>
    Private TotDebe As Decimal
    Private TotHaber As Decimal
    Private FechaSerieIni As Date
    Private FechaSerieFin As Date
    Private FolioAutomatico As String
    Private SerieAutomatica As Boolean


    ''' <summary>
    ''' Shared by RellenaGrid, which fills it, the grid, which binds to it, CellPainting, which
    ''' reads Debe, and Cmd_Poliza_Click, which posts it. Its columns exist only after
    ''' CrearDtDetallePoliza has run.
    ''' </summary>
    Private dtDetallePoliza As New DataTable("DetallePoliza")
    ''' <summary>
    ''' Set True by RellenaGrid after a complete read. Both flags are part of the condition that
    ''' enables the save button.
    ''' </summary>
    Private PolizaOk As Boolean
    Private PolizaHecha As Boolean

    ''' <summary>
    ''' Every column name must exist in the grid. A missing one raises an error that jumps to L0 and
    ''' skips the formatting still left to do.
    ''' </summary>
    Private Sub FormateaGrid()
        On Error GoTo L0

        Grid.Columns("ColMovimiento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColOrden").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid.Columns("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColGastos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColAgrupar").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' This overrides the centred alignment set for ColOrden above, so that column ends up
        ' left-aligned.
        Grid.Columns("ColOrden").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        Grid.Columns("ColCuentaCtb").DefaultCellStyle.BackColor = Color.LightYellow
        Grid.Columns("ColNombreCuentaCtb").DefaultCellStyle.BackColor = Color.LightYellow

        Grid.Columns("ColFecha").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColCosto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColCantidad").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColArticulo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid.DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Regular)
        Grid.Columns("ColDebe").DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Bold)
        Grid.Columns("ColHaber").DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Bold)
        Grid.Columns("ColCuentaCtb").DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Bold)
        Grid.Columns("ColNombreCuentaCtb").DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Bold)
        Grid.Columns("ColPoliza").DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Bold)


        Exit Sub
L0:
        MsgBox(Err.Description, vbCritical, "Error ( FormateaGrid )")
    End Sub

    Private Sub FrmPolizasAlmacen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormateaGrid()
        Call pubRellenarCboSucursales(Cbo_id_Sucursal, False, Glb_TipoSucursales_Contabilidad)

        ' Must run only once. Adding the same column names again makes the DataTable throw a
        ' duplicate-name error.
        Call CrearDtDetallePoliza()
        Cmd_GrabarPoliza.Enabled = False

        ' These dates are built from their parts, so they do not depend on the current culture.
        ' For a 30-day month the end date is day 30.
        DpFechaIni.Value = New Date(Now.Year, Now.Month, 1)
        DpFechaFin.Value = New Date(Now.Year, Now.Month, DateTime.DaysInMonth(Now.Year, Now.Month))

    End Sub

    ''' <summary>
    ''' Column order matters: the TOTALES row in RellenaGrid is added by position in this order. The
    ''' nullable date and decimal columns let that row hold Nothing, and any columns it does not
    ''' supply stay empty.
    ''' </summary>
    Public Sub CrearDtDetallePoliza()
        dtDetallePoliza.Columns.Add("Movimiento", GetType(System.String))
        dtDetallePoliza.Columns.Add("Poliza", GetType(System.String))
        dtDetallePoliza.Columns.Add("Empresa", GetType(System.String))
        dtDetallePoliza.Columns.Add("Sucursal", GetType(System.String))
        dtDetallePoliza.Columns.Add("Fecha", GetType(System.DateTime)).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Tipo", GetType(System.String))
        dtDetallePoliza.Columns.Add("Folio", GetType(System.Decimal)).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Cuenta", GetType(System.String))
        dtDetallePoliza.Columns.Add("NombreCta", GetType(System.String))
        dtDetallePoliza.Columns.Add("Debe", GetType(System.Decimal)).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Haber", GetType(System.Decimal)).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Articulo", GetType(System.String))
        dtDetallePoliza.Columns.Add("Gastos", GetType(System.Decimal)).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Costo", GetType(System.Decimal)).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Cantidad", GetType(System.Decimal)).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Descripcion", GetType(System.String))
        dtDetallePoliza.Columns.Add("Agrupar", GetType(System.String))
        dtDetallePoliza.Columns.Add("Orden", GetType(System.String))
        dtDetallePoliza.Columns.Add("Concepto", GetType(System.String))

    End Sub
    Private Sub Cmd_Reporte_Click()
    End Sub

    Private Sub Cmd_Resumen_Click()
    End Sub

    Private Sub CmdSalir_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.MouseEnter
        ' BtnCancelar is True only while the pointer is over the exit button; MouseLeave resets
        ' it.
        NetVariables.BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.MouseHover
        NetVariables.BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.MouseLeave
        NetVariables.BtnCancelar = False
    End Sub

    ''' <summary>
    ''' Replaces the table contents with the rows returned by the stored procedure, then appends a
    ''' TOTALES row and rebinds the grid. The save button ends up enabled only when at least one row
    ''' was read and the debit and credit sums are equal.
    ''' </summary>
    Private Sub RellenaGrid()
        On Error GoTo L0
        Dim Id_Sucursal As String
        Dim rs As SqlDataReader
        Dim i As Integer

        Me.Cursor = Cursors.WaitCursor
        Barra.Value = 0
        If Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODAS" And Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODOS" Then
            Id_Sucursal = Cbo_id_Sucursal.Text.Trim
        Else
            Id_Sucursal = ""
        End If

        rs = SP_GeneraPre_PolizaAcondicionamiento(Glb_Id_Empresa.Trim, Id_Sucursal.Trim, Format(DpFechaIni.Value, "yyyy/MM/dd") & " 00:00:00'", Format(DpFechaFin.Value, "yyyy/MM/dd") & " 23:59:59'")

        Dim dtFila As DataRow

        ' Only rows are cleared and the columns stay, so a new refresh also drops the previous
        ' TOTALES row.
        dtDetallePoliza.Rows.Clear()

        While rs.Read = True
            dtFila = dtDetallePoliza.NewRow
            dtFila("Movimiento") = rs("Movimiento").ToString
            dtFila("Poliza") = rs("Poliza").ToString
            dtFila("Empresa") = rs("Empresa").ToString
            dtFila("Sucursal") = rs("Sucursal").ToString
            dtFila("Fecha") = rs("Fecha")
            dtFila("Tipo") = rs("Tipo").ToString
            dtFila("Folio") = rs("Folio")
            dtFila("Cuenta") = rs("Cuenta").ToString
            dtFila("NombreCta") = rs("NombreCta").ToString
            dtFila("Debe") = rs("Debe")
            dtFila("Haber") = rs("Haber")
            dtFila("Articulo") = rs("Articulo").ToString
            dtFila("Gastos") = rs("Gastos")
            dtFila("Costo") = rs("Costo")
            dtFila("Cantidad") = rs("Cantidad")
            dtFila("Descripcion") = rs("Descripcion").ToString
            dtFila("Agrupar") = rs("Agrupar").ToString
            dtFila("Orden") = rs("Orden").ToString
            dtFila("Concepto") = rs("Concepto").ToString

            dtDetallePoliza.Rows.Add(dtFila)

            i = i + 1
            ' Maximum is kept one above the row count so that Value never exceeds it. After three
            ' rows, Maximum is 4 and Value is 3.
            Barra.Maximum = i + 1
            Barra.Value = i
        End While
        rs.Close()

        PolizaOk = True
        PolizaHecha = True
        Barra.Value = 0

        ' Compute runs before the TOTALES row is added, so that row is not summed into itself. On
        ' an empty table the sum would be DBNull, which is why zero is set explicitly.
        If dtDetallePoliza.Rows.Count > 0 Then
            TotDebe = dtDetallePoliza.Compute("sum(Debe)", "")
            TotHaber = dtDetallePoliza.Compute("sum(Haber)", "")
        Else
            TotDebe = 0
            TotHaber = 0
        End If
        Txt_Folio.Text = ""

        ' The values are positional and follow the order of CrearDtDetallePoliza: the formatted
        ' sums land in Debe and Haber, and Orden and Concepto are left empty.
        dtDetallePoliza.Rows.Add("TOTALES", "", "", "", Nothing, "", Nothing, "", "", FormatNumber(TotDebe, 2), FormatNumber(TotHaber, 2), "", Nothing, Nothing, Nothing, "", "")
        Grid.DataSource = dtDetallePoliza

        Txt_TotDebe.Text = FormatNumber(TotDebe, 2)
        Txt_TotHaber.Text = FormatNumber(TotHaber, 2)

        Barra.Value = Barra.Maximum
        ' The count in the title covers the rows read and excludes the TOTALES row.
        Me.Text = " ( " & i & " ) " & "Asientos Contables "
        Me.Cursor = Cursors.Default

        ' For example, Debe 1500.00 against Haber 1500.00 enables saving, while 1500.00 against
        ' 1499.99 keeps it disabled.
        If i >= 1 And TotDebe = TotHaber And PolizaOk = True And PolizaHecha = True Then
            Cmd_GrabarPoliza.Enabled = True
            Cmd_GrabarPoliza.Focus()
        Else
            Cmd_GrabarPoliza.Enabled = False

        End If
        Me.Cursor = Cursors.Default
        Exit Sub
L0:
        Me.Cursor = Cursors.Default

        ' On error the reader is closed if it was opened, and saving stays disabled.
        If rs IsNot Nothing AndAlso Not rs.IsClosed Then rs.Close()
        Cmd_GrabarPoliza.Enabled = False
        MsgBox(Err.Description, vbCritical, "Error ( RellenaGrid )")

    End Sub


    ''' <summary>
    ''' Adds one grid row by position from the current reader row. For HABER the tenth value is "0"
    ''' and the eleventh is Costo. Otherwise Costo goes tenth and "0" eleventh, and the account name
    ''' comes from TraeNomCuentaCtb. The folio is padded to six digits, so type E with folio 42
    ''' shows as "E 000042".
    ''' </summary>
    Private Sub AgregaFila(ByRef DataGrid As DataGridView, ByRef Rs As SqlDataReader, ByVal Tipo As String, ByRef NomCuenta As String, ByRef Orden As Integer)
        'Agregamos la Fila

        If Trim(UCase(Tipo)) = "HABER" Then
            DataGrid.Rows.Add(Trim(Rs("Movimiento")), Trim(Rs("Poliza")), Trim(Rs("Id_Empresa")), Trim(Rs("Id_Sucursal")), Format(Rs("Fecha"), "dd/MM/yyyy"), Trim(Rs("Tipo") & " " & Format(Rs("folio"), "000000")), Cuenta, Trim(NomCuenta), Trim(Clave), "0", FormatNumber(Rs("Costo"), 2), Trim(Rs("Articulo")), FormatNumber(Rs("CostoNeto"), 2), FormatNumber(Rs("Cantidad"), 2), Trim(Rs("Nombre")), Trim(Orden))
        Else
            DataGrid.Rows.Add(Trim(Rs("Movimiento")), Trim(Rs("Poliza")), Trim(Rs("Id_Empresa")), Trim(Rs("id_sucursal")), Format(Rs("Fecha"), "dd/MM/yyyy"), Trim(Rs("Tipo") & " " & Format(Rs("folio"), "000000")), Cuenta, TraeNomCuentaCtb(Glb_Id_Empresa, Cuenta), Trim(Rs("CentroCosto")), FormatNumber(Rs("Costo"), 2), "0", "", FormatNumber(Rs("CostoNeto"), 2), FormatNumber(Rs("Cantidad"), 2), Trim(Rs("Nombre")), Trim(OrdenCcosto))
        End If

    End Sub

    ''' <summary>
    ''' Adds Debe and Haber to the running totals and marks the policy DESCUADRE when they differ or
    ''' AGREGAR when equal. It then writes the status, line count, totals and their sum to
    ''' polizascaptura in its own transaction. Running totals of 100/0 plus a Haber of 100 give
    ''' 100/100, status AGREGAR and Cifra 200.00.
    ''' </summary>
    Private Function Total_Poliza(ByVal Poliza As String, ByVal Debe As Decimal, ByVal Haber As Decimal, ByVal Renglon As Integer) As Boolean
        On Error GoTo L0
        Dim Estatus As String
        Dim queryUpd As String
        Dim Tran_01_Dia As SqlTransaction

        Total_Poliza = False

        TotDebe = TotDebe + Debe
        TotHaber = TotHaber + Haber

        If TotDebe <> TotHaber Then
            Estatus = "DESCUADRE"
        Else
            Estatus = "AGREGAR"
        End If

        queryUpd = ""
        queryUpd = queryUpd & " Estatus   = '" & Estatus & "', "
        queryUpd = queryUpd & " Renglones = '" & Renglon & "', "
        queryUpd = queryUpd & " Debe      = '" & FormatNumber(TotDebe, 2) & "', "
        queryUpd = queryUpd & " Haber     = '" & FormatNumber(TotHaber, 2) & "',"
        queryUpd = queryUpd & " Cifra     = '" & FormatNumber(TotDebe + TotHaber, 2) & "'"

        Tran_01_Dia = Glb_cnnServer.BeginTransaction()

        ' Zero or fewer affected rows counts as failure: the transaction is rolled back and the
        ' function returns False.
        If Modifica_TablaOFI("polizascaptura", queryUpd, "poliza = '" & Poliza & "'", Tran_01_Dia, False) <= 0 Then
            MsgBox("Error al modificar totales en tabla de Polizas en Captura ", vbCritical, "Poliza " & Poliza)
            Tran_01_Dia.Rollback()
            Exit Function
        End If
        Tran_01_Dia.Commit()

        ' True is returned only after the commit. Errors reach L0 and leave the False set at the
        ' start.
        Return True

L0:
        MsgBox(Err.Description, vbCritical, "Error al actualizar la caratula de la poliza")
        Exit Function
    End Function

    ''' <summary>
    ''' Returns True only when the account exists for the company, Afectable is not NO, and Baja is
    ''' NO, compared trimmed and case-insensitively. For example, Afectable "si" with Baja "no"
    ''' gives True, while Baja "SI" gives False. An account that does not exist gives False.
    ''' </summary>
    Private Function ValidaCuenta(ByVal Id_Empresa As String, ByVal Cuenta As String)
        On Error GoTo L0

        Dim Sql As String
        Dim rs As SqlClient.SqlDataReader
        Dim cmd As SqlCommand

        ' The values are passed as parameters, so ids containing quotes do not change the query
        ' text.
        Sql = "Select Afectable, Baja From CuentasCtb                   "
        Sql = Sql & " Where Id_Empresa = @Id_Empresa     "
        Sql = Sql & " And Id_cuentactb = @Id_CuentaCtb         "
        cmd = New SqlCommand(Sql, Glb_cnnServer)
        cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Id_Empresa))
        cmd.Parameters.AddWithValue("@Id_CuentaCtb", Trim(Cuenta))
        rs = cmd.ExecuteReader
        If rs.HasRows = False Then
            rs.Close()
            rs = Nothing
            Return False
        End If
        rs.Read()
        ValidaCuenta = True
        If Trim(UCase(rs("Afectable"))) = "NO" Then
            ValidaCuenta = False
        End If
        If Trim(UCase(rs("BAJA"))) <> "NO" Then
            ValidaCuenta = False
        End If
        rs.Close()
        rs = Nothing
        Return ValidaCuenta
L0:
        MsgBox(Err.Description(), vbCritical, "Error ( ValidaCuenta )")
        Exit Function
    End Function
    ''' <summary>
    ''' Refills the branch combo and selects the global branch, or the text of Txt_Id_Sucursal when
    ''' that text is not blank.
    ''' </summary>
    Private Sub Cbo_Id_Empresa_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)


        pubRellenarCboSucursales(Cbo_id_Sucursal, False, Glb_TipoSucursales_Contabilidad)
        If Cbo_id_Sucursal.Items.Count >= 1 Then
            Cbo_id_Sucursal.Text = Trim(Glb_Id_Sucursal)
            If Trim(Txt_Id_Sucursal.Text) <> "" Then
                Cbo_id_Sucursal.Text = Trim(Txt_Id_Sucursal.Text)
            End If
        End If
    End Sub

    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub


    Private Sub frmPolConsumo_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Errors raised while sizing are ignored, so resizing continues whatever the window
        ' height.
        On Error Resume Next
        ' The tab takes the height left below FrameConsultas minus a 40-pixel margin, and the grid
        ' is 40 pixels shorter than the tab.
        SSTab.Height = Me.Height - FrameConsultas.Height - 40
        Grid.Height = SSTab.Height - 40
    End Sub

    Private Sub Cmd_Poliza_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_GrabarPoliza.Click
        Dim aPolizas(4) As String


        ' The TOTALES row is always present after a refresh, so two or fewer grid rows is treated
        ' as having nothing to post.
        If Grid.Rows.Count <= 2 Then
            MsgBox("No Se Encontraron Registros Para Generar La Poliza, Verifica", MsgBoxStyle.Critical, "Sin Registros")
            Exit Sub
        End If

        ' Any row whose NombreCta is exactly NO EXISTE blocks posting.
        If dtDetallePoliza.Compute("count(cuenta)", "NombreCta='NO EXISTE'") > 0 Then
            MsgBox("Imposible generar la Poliza cuando hay cuentas No Existentes, revice su informacion", vbExclamation, "Informacion Incorrecta")
            Exit Sub
        End If

        ' The whole table, including the TOTALES row, is passed on. In the returned array, index 1
        ' equal to 0 is taken as success, and index 0 holds the count reported in the message.
        aPolizas = Conexiones.SP_Genera_PolizaxMovto(dtDetallePoliza, Glb_Id_Empresa.Trim, txtSeriePoliza.Text.Trim, dpFechaPoliza.Value, "", "MOVTOSINVENTDET", 1)


        If aPolizas(1) = 0 Then

            MsgBox("Se Generaron " + aPolizas(0) + "  Polizas en Captura Correctamente", MsgBoxStyle.Information, "Generacion de Polizas")
            Me.Cursor = Cursors.Default
            Cmd_GrabarPoliza.Enabled = False
            ' Emptying the table and disabling the button keeps the same entries from being posted
            ' twice without another refresh.
            dtDetallePoliza.Rows.Clear()
            Grid.DataSource = dtDetallePoliza

        Else
            MsgBox("La Poliza no pudo registrarse Correctamente, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Generacion de Polizas")
        End If

    End Sub

    ''' <summary>
    ''' Runs for every cell painted, so the row colour is set again for each cell of the row.
    ''' </summary>
    Private Sub Grid_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles Grid.CellPainting
        ' Si es Total de Poliza pinta de Amarillo la Fila .
        If e.RowIndex >= 0 Then

            If Grid.Rows(e.RowIndex).Cells("ColMovimiento").Value.ToString.Trim.ToUpper = "TOTALES" Then
                Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Yellow
            Else
                'Sino pinta de blanco
                Dim filaDebe As Object = CType(Grid.Rows(e.RowIndex).DataBoundItem, DataRowView)("Debe")
                ' Rows with a positive Debe are Khaki. Rows whose Debe is null or not positive are
                ' White.
                If Not IsDBNull(filaDebe) AndAlso filaDebe > 0 Then
                    Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Khaki
                Else
                    Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
                End If
            End If
            ' Cell styles override the row default, so these colours take precedence over the row
            ' colour set above. A blank name or NO EXISTE shows in salmon.
            If Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.Length <= 0 Or Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.ToUpper = "NO EXISTE" Then
                Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = Color.LightSalmon
            Else
                Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = Color.LightYellow
            End If

            ' A row that already carries a policy value shows it in green; an empty one shows in
            ' salmon.
            If Grid.Rows(e.RowIndex).Cells("ColPoliza").Value.ToString.Trim.Length > 0 Then
                Grid.Rows(e.RowIndex).Cells("ColPoliza").Style.BackColor = Color.LawnGreen
            Else
                Grid.Rows(e.RowIndex).Cells("ColPoliza").Style.BackColor = Color.LightSalmon
            End If


            ' These two cells get fixed colours in every row, including the TOTALES row.
            Grid.Rows(e.RowIndex).Cells("ColDebe").Style.BackColor = Color.LightGreen
            Grid.Rows(e.RowIndex).Cells("ColHaber").Style.BackColor = Color.LightSalmon

        End If

    End Sub

    Private Sub DpFechaFin_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DpFechaFin.LostFocus
        ' The posting date follows the end of the range whenever the end-date picker loses focus,
        ' and it can still be changed afterwards.
        dpFechaPoliza.Value = DpFechaFin.Value
    End Sub
End Class
