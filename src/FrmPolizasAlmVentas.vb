Public Class FrmPolizasAlmVentas
    ''' <summary>
    ''' Holds an account key that AgregaFila writes into the ninth column of credit rows.
    ''' </summary>
    Dim Clave As String
    Dim ValClave As String
    ''' <summary>
    ''' Account number that AgregaFila writes into both debit and credit rows. It must be set before
    ''' each call.
    ''' </summary>
    Dim Cuenta As String
    Dim Agrupar As String
    Dim AutoNumSuc As String
    Dim CuentaCcosto As String
    Dim DebeHaberCcosto As String
    Dim ValAnt As Boolean
    Dim Sw_Pasa As Boolean
    ''' <summary>
    ''' Order value that AgregaFila puts in debit rows. Credit rows use the Orden argument instead.
    ''' </summary>
    Dim OrdenCcosto As Integer
    ''' <summary>
    ''' Running debit and credit totals shared by two methods. RellenaGrid overwrites them with the
    ''' sums of the loaded rows, while Total_Poliza adds to whatever they already hold, so their
    ''' meaning depends on which ran last.
    ''' </summary>
    Dim TotDebe As Decimal
    Dim TotHaber As Decimal
    Dim FechaSerieIni As Date
    Dim FechaSerieFin As Date

    Dim FolioAutomatico As String
    Dim SerieAutomatica As Boolean

    ''' <summary>
    ''' Backing table for Grid. Its columns are created once at load; its rows are replaced on every
    ''' refresh and passed whole to SP_Genera_PolizaxMovto when saving.
    ''' </summary>
    Dim dtDetallePoliza As New DataTable("DetallePoliza")
    ''' <summary>
    ''' Both flags are set only after a complete read in RellenaGrid, and both are checked before
    ''' the save button is enabled.
    ''' </summary>
    Dim PolizaOk As Boolean
    Dim PolizaHecha As Boolean

    ''' <summary>
    ''' Every column name here must exist in the designer grid. The first missing name jumps to L0,
    ''' which shows the error and leaves the remaining styles unapplied.
    ''' </summary>
    Private Sub FormateaGrid()
        On Error GoTo L0

        Grid.Columns("ColMovimiento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColOrden").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColGastos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Grid.Columns("ColAgrupar").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' ColOrden was centred above; this later setting replaces it, so the column ends up
        ' left-aligned.
        Grid.Columns("ColOrden").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


        Grid.Columns("ColCuentaCtb").DefaultCellStyle.BackColor = Color.LightYellow
        Grid.Columns("ColNombreCuentaCtb").DefaultCellStyle.BackColor = Color.LightYellow

        Grid.Columns("ColFecha").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColCosto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColCantidad").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColArticulo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        ' The grid-wide regular font is set first so the bold settings below override it only for
        ' amount, account and policy columns.
        Grid.DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Regular)
        Grid.Columns("ColDebe").DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Bold)
        Grid.Columns("ColHaber").DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Bold)
        Grid.Columns("ColCuentaCtb").DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Bold)
        Grid.Columns("ColNombreCuentaCtb").DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Bold)
        Grid.Columns("ColPoliza").DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Bold)

        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( FormateaGrid )")
    End Sub

    ''' <summary>
    ''' The order matters here. The grid is styled, the branch list filled and the table schema
    ''' built before any data can load, and saving stays disabled until a balanced load enables it.
    ''' </summary>
    Private Sub FrmPolizasAlmacen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormateaGrid()
        pubRellenarCboSucursales(Cbo_id_Sucursal, False, Glb_TipoSucursales_Contabilidad)
        CrearDtDetallePoliza()
        Cmd_GrabarPoliza.Enabled = False

        ' Both dates are built from their parts, so they do not depend on the current culture. In
        ' a 30-day month the range runs from day 1 to day 30.
        DpFechaIni.Value = New Date(Now.Year, Now.Month, 1)

        DpFechaFin.Value = New Date(Now.Year, Now.Month, DateTime.DaysInMonth(Now.Year, Now.Month))

    End Sub

    ''' <summary>
    ''' Column order matters because RellenaGrid appends its TOTALES row by position. Calling this
    ''' twice on the same table would fail, since DataColumnCollection rejects duplicate names. The
    ''' nullable date, folio and amount columns let the totals row leave those cells empty.
    ''' </summary>
    Public Sub CrearDtDetallePoliza()
        dtDetallePoliza.Columns.Add("Movimiento", GetType(String))
        dtDetallePoliza.Columns.Add("Poliza", GetType(String))
        dtDetallePoliza.Columns.Add("Empresa", GetType(String))
        dtDetallePoliza.Columns.Add("Sucursal", GetType(String))
        dtDetallePoliza.Columns.Add("Fecha", GetType(Date)).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Tipo", GetType(String))
        dtDetallePoliza.Columns.Add("Folio", GetType(Decimal)).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Cuenta", GetType(String))
        dtDetallePoliza.Columns.Add("NombreCta", GetType(String))
        dtDetallePoliza.Columns.Add("Debe", GetType(Decimal)).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Haber", GetType(Decimal)).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Articulo", GetType(String))
        dtDetallePoliza.Columns.Add("Gastos", GetType(Decimal)).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Costo", GetType(Decimal)).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Cantidad", GetType(Decimal)).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Descripcion", GetType(String))
        dtDetallePoliza.Columns.Add("Agrupar", GetType(String))
        dtDetallePoliza.Columns.Add("Orden", GetType(String))
        dtDetallePoliza.Columns.Add("Concepto", GetType(String))

    End Sub

    Private Sub Cmd_Reporte_Click()

    End Sub

    Private Sub Cmd_Resumen_Click()

    End Sub
    ''' <summary>
    ''' Sets a flag that is true from MouseEnter until MouseLeave, marking that the pointer is over
    ''' the exit button.
    ''' </summary>
    Private Sub CmdSalir_MouseEnter(sender As Object, e As _
        EventArgs) Handles cmdSalir.MouseEnter
        BtnCancelar = True
    End Sub
    Private Sub CmdSalir_MouseHover(sender As Object, e As _
        EventArgs) Handles cmdSalir.MouseHover
        BtnCancelar = True
    End Sub
    Private Sub CmdSalir_MouseLeave(sender As Object, e As _
        EventArgs) Handles cmdSalir.MouseLeave
        BtnCancelar = False
    End Sub

    ''' <summary>
    ''' Loads the detail rows for the chosen branch and date range, sums debits and credits, appends
    ''' a TOTALES row and enables saving only when the entry balances. Any runtime error jumps to
    ''' L0, which closes the reader and keeps saving disabled.
    ''' </summary>
    Private Sub RellenaGrid()
        On Error GoTo L0
        Dim Rs As SqlClient.SqlDataReader
        Dim N As Integer

        Dim drDetallePoliza As DataRow

        Dim SucTodas = ""

        If Cbo_id_Sucursal.Text.Trim().Trim().ToUpper <> "TODAS" And Cbo_id_Sucursal.Text.Trim().Trim().ToUpper <> "TODOS" Then
            SucTodas = Cbo_id_Sucursal.Text.Trim()
        Else
            SucTodas = ""
        End If

        ' The range covers whole days: the start date is sent at 00:00:00 and the end date at
        ' 23:59:59, both formatted year first.
        Rs = SP_GeneraPre_PolizaConsumos(Glb_Id_Empresa.Trim(), SucTodas.Trim(), Format(DpFechaIni.Value, "yyyy/MM/dd") & " 00:00:00'", Format(DpFechaFin.Value, "yyyy/MM/dd") & " 23:59:59'")

        ' Clearing first makes each refresh replace the previous rows instead of adding to them.
        dtDetallePoliza.Rows.Clear()

        While Rs.Read()
            drDetallePoliza = dtDetallePoliza.NewRow()

            drDetallePoliza("Movimiento") = Rs("Movimiento").ToString()
            drDetallePoliza("Poliza") = Rs("Poliza").ToString()
            drDetallePoliza("Empresa") = Rs("Empresa").ToString()
            drDetallePoliza("Sucursal") = Rs("Sucursal").ToString()
            drDetallePoliza("Fecha") = Rs("Fecha")
            drDetallePoliza("Tipo") = Rs("Tipo").ToString()
            drDetallePoliza("Folio") = Rs("Folio")
            drDetallePoliza("Cuenta") = Rs("Cuenta").ToString()
            drDetallePoliza("NombreCta") = Rs("NombreCta").ToString()
            drDetallePoliza("Debe") = Rs("Debe")
            drDetallePoliza("Haber") = Rs("Haber")
            drDetallePoliza("Articulo") = Rs("Articulo").ToString()
            drDetallePoliza("Gastos") = Rs("Gastos")
            drDetallePoliza("Costo") = Rs("Costo")
            drDetallePoliza("Cantidad") = Rs("Cantidad")
            drDetallePoliza("Descripcion") = Rs("Descripcion").ToString()
            drDetallePoliza("Agrupar") = Rs("Agrupar").ToString()
            drDetallePoliza("Orden") = Rs("Orden").ToString()
            drDetallePoliza("Concepto") = Rs("Concepto").ToString()
            dtDetallePoliza.Rows.Add(drDetallePoliza)
            ' Maximum is kept one above the count so Value never exceeds it. After three rows,
            ' Maximum is 4 and Value is 3.
            N = N + 1
            Barra.Maximum = N + 1
            Barra.Value = N
        End While
        Rs.Close()

        PolizaOk = True
        PolizaHecha = True
        Barra.Value = 0

        ' The sums are taken before the TOTALES row is added, so that row never counts toward its
        ' own totals. With no rows, both totals become zero.
        If dtDetallePoliza.Rows.Count > 0 Then
            TotDebe = dtDetallePoliza.Compute("sum(Debe)", "")
            TotHaber = dtDetallePoliza.Compute("sum(Haber)", "")
        Else
            TotDebe = 0
            TotHaber = 0
        End If

        Txt_Folio.Text = ""
        ' Values map to the table columns by position: TOTALES goes into Movimiento, the two
        ' formatted sums into Debe and Haber, and Nothing into the nullable columns. Orden and
        ' Concepto receive no value.
        dtDetallePoliza.Rows.Add("TOTALES", "", "", "", Nothing, "", Nothing, "", "", FormatNumber(TotDebe, 2), FormatNumber(TotHaber, 2), "", Nothing, Nothing, Nothing, "", "")
        Grid.DataSource = dtDetallePoliza

        Txt_TotDebe.Text = FormatNumber(TotDebe, 2)
        Txt_TotHaber.Text = FormatNumber(TotHaber, 2)

        Barra.Value = Barra.Maximum

        ' N counts only the rows read from the reader, so the title excludes the totals row.
        Me.Text = " ( " & CStr(N) & " ) Asientos Contables "
        Me.Cursor = Cursors.Default

        ' The unformatted sums are compared exactly. Debits of 150.00 and credits of 150.00 enable
        ' saving; 150.00 against 149.99 keeps the button disabled.
        If N >= 1 And TotDebe = TotHaber And PolizaOk And PolizaHecha Then
            Cmd_GrabarPoliza.Enabled = True
            Cmd_GrabarPoliza.Focus()
        Else
            Cmd_GrabarPoliza.Enabled = False
        End If
        Exit Sub
L0:
        If Rs IsNot Nothing AndAlso Not Rs.IsClosed Then Rs.Close()
        Cmd_GrabarPoliza.Enabled = False
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( RellenaGrid )")
    End Sub

    ''' <summary>
    ''' Adds one unbound row straight to the given grid. A Tipo of HABER, compared trimmed and in
    ''' upper case, puts Clave in the ninth column, zero in the tenth and Costo in the eleventh. Any
    ''' other value puts the cost center ninth, Costo tenth, zero eleventh, and looks up the account
    ''' name by the Cuenta field. The folio is padded to six digits, so folio 42 is shown as the
    ''' type, a space and 000042.
    ''' </summary>
    Private Sub AgregaFila(ByRef DataGrid As DataGridView, ByRef Rs As SqlClient.SqlDataReader, ByVal Tipo As String, ByRef NomCuenta As String, ByRef Orden As Integer)
        If Trim(UCase(Tipo)) = "HABER" Then
            DataGrid.Rows.Add(Trim(Rs.Item("Movimiento"))                                                      _
                              , Trim(Rs.Item("Poliza"))                                                      _
                              , Trim(Rs.Item("Id_Empresa"))                                                      _
                              , Trim(Rs.Item("Id_Sucursal"))                                               _
                              , Format(Rs.Item("Fecha"), "dd/MM/yyyy")                                     _
                              , Trim(Rs.Item("Tipo") & " " & Format(Rs.Item("folio"), "000000"))             _
                              , Cuenta                                                           _
                              , Trim(NomCuenta)                                        _
                              , Trim(Clave)                                                _
                              , "0"             _
                                , FormatNumber(Rs.Item("Costo"), 2)                                             _
                                , Trim(Rs.Item("Articulo"))                                             _
                                , FormatNumber(Rs.Item("CostoNeto"), 2)                                            _
                                , FormatNumber(Rs.Item("Cantidad"), 2)                                         _
                                , Trim(Rs.Item("Nombre"))                                   _
                                , Trim(Orden) _
                       )
        Else
            DataGrid.Rows.Add(Trim(Rs.Item("Movimiento"))                                             _
                                    , Trim(Rs.Item("Poliza"))                                             _
                                    , Trim(Rs.Item("Id_Empresa"))                                             _
                                    , Trim(Rs.Item("id_sucursal"))                                     _
                                    , Format(Rs.Item("Fecha"), "dd/MM/yyyy")                            _
                                    , Trim(Rs.Item("Tipo") & " " & Format(Rs.Item("folio"), "000000")) _
                                    , Cuenta              _
                                    , TraeNomCuentaCtb(Glb_Id_Empresa, Cuenta)                _
                                    , Trim(Rs.Item("CentroCosto"))                            _
                                    , FormatNumber(Rs.Item("Costo"), 2)                        _
                                    , "0"         _
                                    , ""                  _
                                    , FormatNumber(Rs.Item("CostoNeto"), 2)                    _
                                    , FormatNumber(Rs.Item("Cantidad"), 2)                  _
                                    , Trim(Rs.Item("Nombre"))           _
                                    , Trim(OrdenCcosto) _
                                   )
        End If
    End Sub
    ''' <summary>
    ''' Adds the given amounts to the shared totals, then writes status, line count, debit, credit
    ''' and their combined figure to the policy's header row. Debe 100 and Haber 100 give status
    ''' AGREGAR and a figure of 200.00; any difference gives DESCUADRE.
    ''' </summary>
    Private Function Total_Poliza(Poliza As String, Debe As Decimal, Haber As Decimal, Renglon As Integer) As Boolean
        On Error GoTo L0
        ' The result starts as False, so the error path and the rollback path both report failure;
        ' only a committed update returns True.
        Total_Poliza = False

        Dim Val_Estatus As String
        Dim Str_Sql As String

        TotDebe = TotDebe + Debe
        TotHaber = TotHaber + Haber

        If TotDebe <> TotHaber Then
            Val_Estatus = "DESCUADRE"
        Else
            Val_Estatus = "AGREGAR"
        End If

        Str_Sql = ""
        Str_Sql = Str_Sql & " Estatus   = '" & Val_Estatus & "', "
        Str_Sql = Str_Sql & " Renglones = '" & CStr(Renglon) & "', "
        Str_Sql = Str_Sql & " Debe      = '" & FormatNumber(TotDebe, 2) & "', "
        Str_Sql = Str_Sql & " Haber     = '" & FormatNumber(TotHaber, 2) & "',"
        Str_Sql = Str_Sql & " Cifra     = '" & FormatNumber(TotDebe + TotHaber, 2) & "'"

        ' The update runs in its own transaction. When no row matches the policy, the transaction
        ' is rolled back and the function leaves before committing.
        Dim SqlTrans As System.Data.SqlClient.SqlTransaction
        SqlTrans = Glb_cnnServer.BeginTransaction

        If Modifica_TablaOFI("polizascaptura", Str_Sql, "poliza = '" & Poliza & "'", SqlTrans, False) <= 0 Then
            MsgBox("Error al modificar totales en tabla de Polizas en Captura ", MsgBoxStyle.Critical, "Poliza " & Poliza)
            SqlTrans.Rollback()
            Exit Function
        End If
        SqlTrans.Commit()
        Return True

L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error al actualizar la caratula de la poliza")
    End Function
    ''' <summary>
    ''' Returns False when the account does not exist for the company, when Afectable is NO, or when
    ''' Baja is anything other than NO. For example, Afectable SI with Baja NO passes, while Baja SI
    ''' fails. Company and account are sent as parameters and trimmed first.
    ''' </summary>
    Private Function ValidaCuenta(Id_Empresa As String, Cuenta As String)

        On Error GoTo L0
        ValidaCuenta = True
        Dim Str_Sql As String

        Str_Sql = "Select Afectable, Baja From CuentasCtb                   "

        Str_Sql = Str_Sql & " Where Id_Empresa = @Id_Empresa     "
        Str_Sql = Str_Sql & " And Id_cuentactb = @Id_CuentaCtb         "

        Dim Cmd As New SqlClient.SqlCommand(Str_Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Id_Empresa))
        Cmd.Parameters.AddWithValue("@Id_CuentaCtb", Trim(Cuenta))
        Dim Rs As SqlClient.SqlDataReader
        Rs = Cmd.ExecuteReader

        If Rs.HasRows = False Then
            Rs.Close()
            Rs = Nothing
            Return False
        End If

        Rs.Read()

        ' Both flags are compared trimmed and in upper case, so stored values such as "no " still
        ' match.
        If Trim(UCase(Rs.Item("Afectable"))) = "NO" Then
            ValidaCuenta = False
        End If

        If Trim(UCase(Rs.Item("BAJA"))) <> "NO" Then
            ValidaCuenta = False
        End If

        Rs.Close()
        Rs = Nothing

        Exit Function
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( ValidaCuenta )")
    End Function
    ''' <summary>
    ''' Refills the branch list, selects the global branch, and then prefers the branch typed in
    ''' Txt_Id_Sucursal when that box is not blank.
    ''' </summary>
    Private Sub Cbo_Id_Empresa_LostFocus(sender As Object, e As EventArgs)
        pubRellenarCboSucursales(Cbo_id_Sucursal, False, Glb_TipoSucursales_Contabilidad)

        If Cbo_id_Sucursal.Items.Count >= 1 Then
            Cbo_id_Sucursal.Text = Trim(Glb_Id_Sucursal)
            If Trim(Txt_Id_Sucursal.Text) <> "" Then
                Cbo_id_Sucursal.Text = Trim(Txt_Id_Sucursal.Text)
            End If
        End If
    End Sub
    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub
    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The tab fills the form below the filter frame, with the grid 40 pixels shorter. A 600-pixel
    ''' form with a 120-pixel frame gives a 440-pixel tab and a 400-pixel grid. Any failure in these
    ''' assignments is ignored.
    ''' </summary>
    Private Sub frmPolConsumo_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        On Error Resume Next
        SSTab.Height = Me.Height - FrameConsultas.Height - 40
        Grid.Height = SSTab.Height - 40
    End Sub
    Private Sub Cmd_Poliza_Click(sender As Object, e As EventArgs) Handles Cmd_GrabarPoliza.Click

        ' One of the grid rows is the appended TOTALES row, so fewer than three rows stops the
        ' save with a message.
        If Grid.Rows.Count <= 2 Then
            MsgBox("No Se Encontraron Registros Para Generar La Poliza, Verifica", MsgBoxStyle.Critical, "Sin Registros")
            Exit Sub
        End If

        Dim Res_PolizaMovto(4) As String

        ' Any detail whose account name came back as NO EXISTE blocks generation of every policy.
        If dtDetallePoliza.Compute("count(cuenta)", "NombreCta='NO EXISTE'") > 0 Then
            MsgBox("Imposible generar la Poliza cuando hay cuentas No Existentes, revice su informacion", MsgBoxStyle.Exclamation, "Informacion Incorrecta")
            Exit Sub
        End If

        ' The whole table is sent, using the series text and the posting date. Element 1 of the
        ' result equal to zero means success, and element 0 holds the number of policies created.
        Res_PolizaMovto = SP_Genera_PolizaxMovto(dtDetallePoliza, Glb_Id_Empresa.Trim(), txtSeriePoliza.Text.Trim(), dpFechaPoliza.Value, "", "MOVTOSINVENTDET", 1)
        If Res_PolizaMovto(1) = 0 Then
            MsgBox("Se Generaron " & Res_PolizaMovto(0) & "  Polizas en Captura Correctamente", MsgBoxStyle.Information, "Generacion de Polizas")
            Me.Cursor = Cursors.Default

            ' After a successful save, the rows are cleared and the button is disabled, so the
            ' same data cannot be posted again from this view until another refresh.
            Cmd_GrabarPoliza.Enabled = False
            dtDetallePoliza.Rows.Clear()
            Grid.DataSource = dtDetallePoliza
        Else
            MsgBox("La Poliza no pudo registrarse Correctamente, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Generacion de Polizas")
        End If

    End Sub

    ''' <summary>
    ''' Runs for every painted cell, so these colors are reapplied on each repaint. Header cells,
    ''' whose row index is -1, are skipped. The TOTALES row turns yellow, account names that are
    ''' blank or NO EXISTE are marked in salmon, and the policy cell turns green once it has a
    ''' value.
    ''' </summary>
    Private Sub Grid_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles Grid.CellPainting
        If e.RowIndex >= 0 Then
            If Grid.Rows(e.RowIndex).Cells("ColMovimiento").Value.ToString.Trim.ToUpper = "TOTALES" Then
                Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Yellow
            End If

            If Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.Length <= 0 Or Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.ToUpper = "NO EXISTE" Then
                Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = Color.LightSalmon
            Else
                Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = Color.LightYellow
            End If

            If Grid.Rows(e.RowIndex).Cells("ColPoliza").Value.ToString.Trim.Length > 0 Then
                Grid.Rows(e.RowIndex).Cells("ColPoliza").Style.BackColor = Color.LawnGreen
            Else
                Grid.Rows(e.RowIndex).Cells("ColPoliza").Style.BackColor = Color.LightSalmon
            End If
            Grid.Rows(e.RowIndex).Cells("ColDebe").Style.BackColor = Color.LightGreen
            Grid.Rows(e.RowIndex).Cells("ColHaber").Style.BackColor = Color.LightSalmon
        End If
    End Sub

    ''' <summary>
    ''' Copies the end of the range into the posting date each time the end picker loses focus. The
    ''' posting date can still be changed afterwards.
    ''' </summary>
    Private Sub DpFechaFin_LostFocus(sender As Object, e As EventArgs) Handles DpFechaFin.LostFocus
        dpFechaPoliza.Value = DpFechaFin.Value
    End Sub
End Class
