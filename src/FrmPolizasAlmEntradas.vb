''' <summary>
''' Builds inventory-entry accounting entries for one branch, or for all branches, over a date
''' range, and sends them to be posted as vouchers. The form load creates the columns of
''' dtDetallePoliza. A refresh then fills that table from SP_GeneraPre_PolizaEntradas, adds a
''' TOTALES row and binds the table to Grid. The save button is enabled only when debits equal
''' credits. Saving first checks the rows, then hands the whole table to SP_Genera_PolizaxMovto and
''' clears it on success. TotDebe, TotHaber and the table are shared form state, so a refresh must
''' come before a save.
''' </summary>
Public Class FrmPolizasAlmEntradas
    Dim Clave As String
    Dim  ValClave As String
    Dim  Cuenta As String
    Dim  Agrupar As String
    Dim AutoNumSuc As String
    Dim CuentaCcosto As String
    Dim DebeHaberCcosto As String 'para el centro de costos
    Dim ValAnt As Boolean
    Dim  Sw_Pasa As Boolean
    Dim  OrdenCcosto As Integer 'para el centro de costos

    ''' <summary>
    ''' Set to the column sums by RellenaGrid and added to by Total_Poliza; neither method resets
    ''' them before use, so whoever calls Total_Poliza decides when a new total starts.
    ''' </summary>
    Dim TotDebe As Decimal
    Dim TotHaber As Decimal
    Dim FechaSerieIni As Date
    Dim FechaSerieFin As Date

    Dim FolioAutomatico As String
    Dim SerieAutomatica As Boolean

    ''' <summary>
    ''' Shared by RellenaGrid, Cmd_Poliza_Click and the Grid binding. Its columns are added once, in
    ''' CrearDtDetallePoliza, and refreshes only clear its rows.
    ''' </summary>
    Dim dtDetallePoliza As New DataTable("DetallePoliza")
    ''' <summary>
    ''' Both flags are set True after a completed read and are part of the condition that enables
    ''' Cmd_GrabarPoliza.
    ''' </summary>
    Dim PolizaOk As Boolean
    Dim PolizaHecha As Boolean


#Region "Funciones de la Forma..."
    ''' <summary>
    ''' Formatea el Grid con el detalle de los movimientos de inventario
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FormateaGrid()
        ' A missing column name raises an error and jumps to L0, so the style lines after the
        ' failing one are skipped.
        On Error GoTo L0

        Grid.Columns("ColMovimiento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColOrden").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColGastos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColAgrupar").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' This second assignment to ColOrden replaces the MiddleCenter set above, so the column
        ' ends up left-aligned.
        Grid.Columns("ColOrden").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid.Columns("ColCuentaCtb").DefaultCellStyle.BackColor = Color.LightYellow
        Grid.Columns("ColNombreCuentaCtb").DefaultCellStyle.BackColor = Color.LightYellow
        Grid.Columns("ColFecha").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColCosto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColCantidad").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColArticulo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' The grid-wide font is set first so the bold per-column fonts below override it.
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

    Private Sub FrmPolizasAlmEntradas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormateaGrid()
        pubRellenarCboSucursales(Cbo_id_Sucursal, False, Glb_TipoSucursales_Contabilidad)

        ' Must run only once per form instance, because adding a column name that already exists
        ' to a DataTable throws.
        CrearDtDetallePoliza()
        ' Stays disabled until RellenaGrid loads a balanced set of entries.
        Cmd_GrabarPoliza.Enabled = False

        ' The dates are built from year, month and day, so they give the first and last day of the
        ' month under any regional setting. For a 30-day month the end date is day 30.
        DpFechaIni.Value = New Date(Now.Year, Now.Month, 1)
        DpFechaFin.Value = New Date(Now.Year, Now.Month, DateTime.DaysInMonth(Now.Year, Now.Month))
    End Sub

    Sub CrearDtDetallePoliza()
        ' The column order matters: the TOTALES row in RellenaGrid is added by position, so its
        ' values map onto these columns in this order. The AllowDBNull columns are the ones that
        ' row fills with Nothing.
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

    Private Sub CmdSalir_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.MouseEnter
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.MouseLeave
        BtnCancelar = False
    End Sub

    Private Sub RellenaGrid()
        On Error GoTo L0

        Dim Mx As Integer
        Dim Dr As SqlClient.SqlDataReader
        Dim dRow As DataRow
        Dim Id_Sucursal As String

        If Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODAS" And
            Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODOS" Then
            Id_Sucursal = Cbo_id_Sucursal.Text.Trim
        Else
            Id_Sucursal = ""
        End If

        'Se genera store procedure para generar el traspaso de cifras a la contabilidad
        Dr = SP_GeneraPre_PolizaEntradas(Glb_Id_Empresa.Trim, Id_Sucursal.Trim, Format(DpFechaIni.Value, "yyyy/MM/dd") & " 00:00:00'",
                                        Format(DpFechaFin.Value, "yyyy/MM/dd") & " 23:59:59'")

        ' Removing every row, including the previous TOTALES row, keeps a refresh from adding new
        ' sums on top of old ones.
        dtDetallePoliza.Rows.Clear()
        While Dr.Read
            dRow = dtDetallePoliza.NewRow
            ' Text columns go through ToString, so a DBNull from the reader becomes an empty
            ' string. Date and numeric values are copied as they are, and their columns accept
            ' nulls.
            dRow("Movimiento") = Dr("Movimiento").ToString
            dRow("Poliza") = Dr("Poliza").ToString
            dRow("Empresa") = Dr("Empresa").ToString
            dRow("Sucursal") = Dr("Sucursal").ToString
            dRow("Fecha") = Dr("Fecha")
            dRow("Tipo") = Dr("Tipo").ToString
            dRow("Folio") = Dr("Folio")
            dRow("Cuenta") = Dr("Cuenta").ToString
            dRow("NombreCta") = Dr("NombreCta").ToString
            dRow("Debe") = Dr("Debe")
            dRow("Haber") = Dr("Haber")
            dRow("Articulo") = Dr("Articulo").ToString
            dRow("Gastos") = Dr("Gastos")
            dRow("Costo") = Dr("Costo")
            dRow("Cantidad") = Dr("Cantidad")
            dRow("Descripcion") = Dr("Descripcion").ToString
            dRow("Agrupar") = Dr("Agrupar").ToString
            dRow("Orden") = Dr("Orden").ToString
            dRow("Concepto") = Dr("Concepto").ToString
            dtDetallePoliza.Rows.Add(dRow)

            ' Maximum is kept one above Value, so Value never goes past it. After three rows,
            ' Maximum is 4 and Value is 3.
            Mx = Mx + 1
            Barra.Maximum = Mx + 1
            Barra.Value = Mx
        End While
        Dr.Close()

        PolizaOk = True
        PolizaHecha = True
        Barra.Value = 0
        ' The sums are taken only when rows exist; an empty read gives both totals as zero
        ' instead.
        If dtDetallePoliza.Rows.Count > 0 Then
            TotDebe = dtDetallePoliza.Compute("sum(Debe)", "")
            TotHaber = dtDetallePoliza.Compute("sum(Haber)", "")
        Else
            TotDebe = 0
            TotHaber = 0
        End If


        Txt_Folio.Text = ""

        ' The row is added after Compute, so its own figures are not counted in the sums.
        ' Grid_CellPainting looks for the TOTALES marker in the Movimiento column.
        dtDetallePoliza.Rows.Add("TOTALES", "", "", "", Nothing, "", Nothing, "", "", FormatNumber(TotDebe, 2), FormatNumber(TotHaber, 2),
                                "", Nothing, Nothing, Nothing, "", "")

        Grid.DataSource = dtDetallePoliza
        Txt_TotDebe.Text = FormatNumber(TotDebe, 2)
        Txt_TotHaber.Text = FormatNumber(TotHaber, 2)
        Barra.Value = Barra.Maximum
        ' Mx counts only the rows read from the reader, so the caption leaves out the TOTALES row.
        Me.Text = " ( " & Mx & " ) Asientos Contables "
        Me.Cursor = Cursors.Default

        ' For example, 4 rows with Debe 1,500.00 and Haber 1,500.00 enable saving. Debe 1,500.00
        ' against Haber 1,499.99 keeps it disabled.
        If Mx >= 1 And TotDebe = TotHaber And
            PolizaOk = True And PolizaHecha = True Then
            Cmd_GrabarPoliza.Enabled = True
            Cmd_GrabarPoliza.Focus()
        Else
            Cmd_GrabarPoliza.Enabled = False
        End If
        Exit Sub
L0:
        ' After a failure partway through reading, the reader may still be open, so it is closed
        ' before the message is shown.
        If Dr IsNot Nothing AndAlso Not Dr.IsClosed Then Dr.Close()
        Cmd_GrabarPoliza.Enabled = False
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( RellenaGrid )")
    End Sub

    ''' <summary>
    ''' Writes one row straight into the DataGridView from a reader row. With Tipo HABER, the cost
    ''' goes in the credit column with a debit of "0", and the name and key come from NomCuenta and
    ''' Clave. Otherwise the cost goes in the debit column, the name comes from TraeNomCuentaCtb and
    ''' the order from OrdenCcosto. The folio is padded to six digits, so type EN with folio 42
    ''' shows as "EN 000042".
    ''' </summary>
    Private Sub AgregaFila(ByRef DataGrid As DataGridView, ByRef Rs As SqlClient.SqlDataReader, Tipo As String, ByRef NomCuenta As String, ByRef Orden As Integer)
        If Trim(UCase(Tipo)) = "HABER" Then
            DataGrid.Rows.Add(Trim(Rs("Movimiento")), Trim(Rs("Poliza")), Trim(Rs("Id_Empresa")), Trim(Rs("Id_Sucursal")), Format(Rs("Fecha"), "dd/MM/yyyy"),
                    Trim(Rs("Tipo") & " " & Format(Rs("folio"), "000000")), Cuenta, Trim(NomCuenta), Trim(Clave), "0",
                    FormatNumber(Rs("Costo"), 2), Trim(Rs("Articulo")), FormatNumber(Rs("CostoNeto"), 2), FormatNumber(Rs("Cantidad"), 2), Trim(Rs("Nombre")), Trim(Orden))
        Else
            DataGrid.Rows.Add(Trim(Rs("Movimiento")), Trim(Rs("Poliza")), Trim(Rs("Id_Empresa")), Trim(Rs("id_sucursal")), Format(Rs("Fecha"), "dd/MM/yyyy"),
                    Trim(Rs("Tipo") & " " & Format(Rs("folio"), "000000")), Cuenta, TraeNomCuentaCtb(Glb_Id_Empresa, Cuenta), Trim(Rs("CentroCosto")),
                    FormatNumber(Rs("Costo"), 2), "0", "", FormatNumber(Rs("CostoNeto"), 2), FormatNumber(Rs("Cantidad"), 2), Trim(Rs("Nombre")), Trim(OrdenCcosto))
        End If
    End Sub

    ''' <summary>
    ''' Adds Debe and Haber to the running form totals and writes them to the polizascaptura row for
    ''' Poliza inside its own transaction. The status is DESCUADRE while the totals differ and
    ''' AGREGAR when they match. Cifra is their sum, so 100 and 100 give AGREGAR and 200.00. The
    ''' function returns True only when the update reports at least one affected row and the commit
    ''' follows.
    ''' </summary>
    Private Function Total_Poliza(ByVal Poliza As String, ByVal Debe As Decimal, ByVal Haber As Decimal, ByVal Renglon As Integer) As Boolean
        On Error GoTo L0

        Total_Poliza = False

        TotDebe = TotDebe + Debe
        TotHaber = TotHaber + Haber


        'Actualiza totales de poliza
        Dim Estatus As String
        If TotDebe <> TotHaber Then
            Estatus = "DESCUADRE"
        Else
            Estatus = "AGREGAR"
        End If

        Dim Cadena As String = ""

        Cadena = Cadena & " Estatus   = '" & Estatus & "', "
        Cadena = Cadena & " Renglones = '" & Renglon & "', "
        Cadena = Cadena & " Debe      = '" & FormatNumber(TotDebe, 2) & "', "
        Cadena = Cadena & " Haber     = '" & FormatNumber(TotHaber, 2) & "',"
        Cadena = Cadena & " Cifra     = '" & FormatNumber(TotDebe + TotHaber, 2) & "'"

        Dim Trans = Glb_cnnServer.BeginTransaction

        If Modifica_TablaOFI("polizascaptura", Cadena, "poliza = '" & Poliza & "'", Trans, False) <= 0 Then
            MsgBox("Error al modificar totales en tabla de Polizas en Captura ", MsgBoxStyle.Critical, "Poliza " & Poliza)
            Trans.Rollback()
            Exit Function
        Else
            Trans.Commit()
            Total_Poliza = True
        End If

        Exit Function
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error al actualizar la caratula de la poliza")
    End Function

    ''' <summary>
    ''' Returns True only when the account exists, Afectable is not NO and Baja is exactly NO. For
    ''' example, Afectable SI with Baja NO is usable, and Baja SI is not. The empresa and account
    ''' values are sent as SQL parameters, not concatenated into the query.
    ''' </summary>
    Private Function ValidaCuenta(ByVal Id_Empresa As String, Cuenta As String)
        On Error GoTo L0
        'Valida si la cuenta esta dada de baja o no se puede utilizar
        Dim SQL As String
        Dim Rs As SqlClient.SqlDataReader

        SQL = "Select Afectable, Baja From CuentasCtb                   "
        SQL = SQL & " Where Id_Empresa = @Id_Empresa     "
        SQL = SQL & " And Id_cuentactb = @Cuenta         "

        Dim Cmd As New SqlClient.SqlCommand(SQL, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Id_Empresa))
        Cmd.Parameters.AddWithValue("@Cuenta", Trim(Cuenta))
        Rs = Cmd.ExecuteReader

        ' A missing account counts as invalid.
        If Not Rs.HasRows Then
            Rs.Close()
            Rs = Nothing
            Return False
        End If

        Rs.Read()
        ValidaCuenta = True
        If Trim(UCase(Rs("Afectable"))) = "NO" Then
            ValidaCuenta = False
        End If
        If Trim(UCase(Rs("BAJA"))) <> "NO" Then
            ValidaCuenta = False
        End If

        Rs.Close()
        Rs = Nothing
        Return ValidaCuenta

        Exit Function
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( ValidaCuenta )")
    End Function

    ''' <summary>
    ''' Refills the branch list, then picks the global default branch, or Txt_Id_Sucursal when that
    ''' box is not blank.
    ''' </summary>
    Private Sub Cbo_Id_Empresa_LostFocus(sender As Object, e As EventArgs)
        pubRellenarCboSucursales(Cbo_id_Sucursal, False, Glb_TipoSucursales_Contabilidad)
        If Cbo_id_Sucursal.Items.Count >= 1 Then
            Cbo_id_Sucursal.Text = Trim(Glb_Id_Sucursal)
            If Trim(Txt_Id_Sucursal.Text) <> "" Then Cbo_id_Sucursal.Text = Trim(Txt_Id_Sucursal.Text)
        End If
    End Sub

    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub FrmPolizasAlmEntradas_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Any error while resizing is ignored, and the remaining line still runs.
        On Error Resume Next
        ' The tab control takes the height left below FrameConsultas minus a 40-pixel margin, and
        ' the grid sits 40 pixels inside it.
        SSTab.Height = Me.Height - FrameConsultas.Height - 40
        Grid.Height = SSTab.Height - 40
    End Sub

    Private Sub Cmd_Poliza_Click(sender As Object, e As EventArgs) Handles Cmd_GrabarPoliza.Click

        ' Grid.Rows.Count includes the TOTALES row added by RellenaGrid, and a count of 2 or fewer
        ' stops generation.
        If Grid.Rows.Count <= 2 Then
            MsgBox("No Se Encontraron Registros Para Generar La Poliza, Verifica", MsgBoxStyle.Critical, "Sin Registros")
            Exit Sub
        End If

        Dim Resp(4) As String

        ' Any row whose account name is the NO EXISTE marker blocks generation; Grid_CellPainting
        ' paints the same marker salmon.
        If dtDetallePoliza.Compute("count(cuenta)", "NombreCta='NO EXISTE'") > 0 Then
            MsgBox("Imposible generar la Poliza cuando hay cuentas No Existentes, revice su informacion", MsgBoxStyle.Exclamation, "Informacion Incorrecta")
            Exit Sub
        End If

        ' The whole table is sent, including the TOTALES row. Going by the messages below, Resp(1)
        ' equal to 0 means success and Resp(0) holds the number of vouchers generated.
        Resp = SP_Genera_PolizaxMovto(dtDetallePoliza, Glb_Id_Empresa.Trim, txtSeriePoliza.Text.Trim, CStr(dpFechaPoliza.Value), "", "MOVTOSINVENTDET", 1)

        If CDbl(Resp(1)) = 0 Then
            MsgBox("Se Generaron " & Resp(0) & "  Polizas en Captura Correctamente", MsgBoxStyle.Information, "Generacion de Polizas")
            Me.Cursor = Cursors.Default
            Cmd_GrabarPoliza.Enabled = False

            ' After success the table is emptied and saving stays disabled, so the same movements
            ' cannot be sent twice without a new refresh.
            dtDetallePoliza.Rows.Clear()
            Grid.DataSource = dtDetallePoliza
        Else
            MsgBox("La Poliza no pudo registrarse Correctamente, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Generacion de Polizas")
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Runs for every cell painted; a RowIndex of -1 is the header, which is skipped. The TOTALES
    ''' row turns yellow, and a blank or NO EXISTE account name turns salmon. A filled Poliza cell
    ''' turns green and an empty one salmon.
    ''' </summary>
    Private Sub Grid_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles Grid.CellPainting
        If e.RowIndex >= 0 Then
            If Grid.Rows(e.RowIndex).Cells("ColMovimiento").Value.ToString.Trim.ToUpper = "TOTALES" Then
                Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Yellow
            End If

            If Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.Length <= 0 Or
                Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.ToUpper = "NO EXISTE" Then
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
    ''' The voucher date follows the end of the range each time that picker loses focus, so it
    ''' defaults to the period's last day and can still be changed afterwards.
    ''' </summary>
    Private Sub DpFechaFin_LostFocus(sender As Object, e As EventArgs) Handles DpFechaFin.LostFocus
        dpFechaPoliza.Value = DpFechaFin.Value
    End Sub
End Class
