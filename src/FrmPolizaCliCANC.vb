' Builds a preview of accounting entries for a company, a branch (or all branches) and a date
' range, shows it in a grid with a totals row, and sends it off to be saved as policies in
' capture. On Load the grid is formatted, the branch list is filled, dtDetallePoliza gets its
' columns, and the dates default to the current month. Refrescar runs RellenaGrid, which reloads
' the table from SP_GeneraPre_PolizaCliCANC, appends a TOTALES row, binds the grid and enables
' saving only when debits equal credits. Cmd_GrabarPoliza_Click checks the same table and passes
' it to SP_Genera_PolizaxMovto. TotDebe, TotHaber and dtDetallePoliza are shared form state across
' these steps.
Imports System.Data.SqlClient
Public Class FrmPolizaCliCANC
    ''' <summary>
    ''' Clave and Cuenta are read by AgregaFila as form fields, not as parameters, so they must be
    ''' set before it runs.
    ''' </summary>
    Dim Clave, ValClave, Cuenta, Agrupar, AutoNumSuc As String
    Dim CuentaCcosto, DebeHaberCcosto As String
    Dim ValAnt As Boolean, Sw_Pasa As Boolean
    Dim OrdenCcosto As Integer
    ''' <summary>
    ''' RellenaGrid sets these to the preview sums, while Total_Poliza adds to them, so their values
    ''' depend on which ran last.
    ''' </summary>
    Dim TotDebe, TotHaber As Decimal
    Dim FechaSerieIni, FechaSerieFin As Date
    Dim FolioAutomatico As String
    Dim SerieAutomatica As Boolean
    ''' <summary>
    ''' One table lives for the life of the form: columns are added once at Load, rows are replaced
    ''' on each refresh and cleared after a successful save.
    ''' </summary>
    Dim dtDetallePoliza As New DataTable("DetallePoliza")
    ''' <summary>
    ''' Both are set to True after a full read in RellenaGrid and are part of the condition that
    ''' enables saving.
    ''' </summary>
    Dim PolizaOk, PolizaHecha As Boolean

    ''' <summary>
    ''' Every column name must exist in the grid; the first missing one jumps to the handler, which
    ''' skips the remaining formatting.
    ''' </summary>
    Private Sub FormateaGrid()
        On Error GoTo L0
        Grid.Columns("ColMovimiento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColOrden").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColGastos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColAgrupar").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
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

    Private Sub FrmPolizaCliCANC_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        VOficina.btnMostrar(cmdRefrescar)
        FormateaGrid()
        pubRellenarCboSucursales(Cbo_id_Sucursal, False, Glb_TipoSucursales_Contabilidad)
        ' Must run before the first refresh, because rows need these columns, and only once,
        ' because adding a column name twice throws.
        CrearDtDetallePoliza()
        ' Saving stays off until a balanced preview has been loaded.
        Cmd_GrabarPoliza.Enabled = False
        ' The dates are built from their parts, so they do not depend on the current culture.
        DpFechaIni.Value = New Date(Now.Year, Now.Month, 1)
        ' Last day of the current month, e.g. February 2024 gives 29.
        DpFechaFin.Value = New Date(Now.Year, Now.Month, Date.DaysInMonth(Now.Year, Now.Month))
        ' The policy date starts as the range end; DpFechaFin_LostFocus keeps it in step
        ' afterwards.
        dpFechaPoliza.Value = DpFechaFin.Value

    End Sub
    ''' <summary>
    ''' Column order matters: the TOTALES row in RellenaGrid is added by position, not by name.
    ''' </summary>
    Sub CrearDtDetallePoliza()
        'Inicializa DataTable para manejar todo el detalle de asientos contables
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
    ''' Together with the two handlers below, BtnCancelar is True only while the pointer is over the
    ''' exit button.
    ''' </summary>
    Private Sub CmdSalir_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.MouseEnter
        BtnCancelar = True
    End Sub
    Private Sub CmdSalir_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.MouseHover
        BtnCancelar = True
    End Sub
    Private Sub CmdSalir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.MouseLeave
        BtnCancelar = False
    End Sub


    ''' <summary>
    ''' Reads the stored-procedure result into dtDetallePoliza, one row per reader record, then
    ''' sums, binds and decides whether saving is allowed.
    ''' </summary>
    Private Sub RellenaGrid()
        On Error GoTo L0
        Dim Rs As SqlClient.SqlDataReader
        Dim Contador As Integer
        Dim Sucursal As String
        Dim drPoliza As DataRow

        ' Either word, in any case and with surrounding spaces, selects all branches and is passed
        ' as an empty branch; for example " todas " gives Sucursal "".
        If (UCase(Trim(Cbo_id_Sucursal.Text)) <> "TODAS" And UCase(Trim(Cbo_id_Sucursal.Text)) <> "TODOS") Then
            Sucursal = Trim(Cbo_id_Sucursal.Text)
        Else
            Sucursal = ""
        End If
        ' The start is taken at midnight and the end at the last second of its day, so both
        ' boundary days are covered completely.
        Rs = SP_GeneraPre_PolizaCliCANC(Glb_Id_Empresa.Trim, Sucursal.Trim, Format(DpFechaIni.Value, "yyyy/MM/dd") & " 00:00:00'", Format(DpFechaFin.Value, "yyyy/MM/dd") & " 23:59:59'")
        ' Drops the previous preview, including its old TOTALES row, before new rows arrive.
        dtDetallePoliza.Rows.Clear()
        While Rs.Read() = True
            drPoliza = dtDetallePoliza.NewRow()
            drPoliza.Item("Movimiento") = Rs("Movimiento").ToString()
            drPoliza.Item("Poliza") = Rs("Poliza").ToString()
            drPoliza.Item("Empresa") = Rs("Empresa").ToString()
            drPoliza.Item("Sucursal") = Rs("Sucursal").ToString()
            drPoliza.Item("Fecha") = Rs("Fecha")
            drPoliza.Item("Tipo") = Rs("Tipo").ToString()
            ' A NULL in a numeric column is stored as DBNull, which the Decimal columns allow.
            drPoliza.Item("Folio") = Rs("Folio")
            drPoliza.Item("Cuenta") = Rs("Cuenta").ToString()
            drPoliza.Item("NombreCta") = Rs("NombreCta").ToString()
            drPoliza.Item("Debe") = Rs("Debe")
            drPoliza.Item("Haber") = Rs("Haber")
            drPoliza.Item("Articulo") = Rs("Articulo").ToString()
            drPoliza.Item("Gastos") = Rs("Gastos")
            drPoliza.Item("Costo") = Rs("Costo")
            drPoliza.Item("Cantidad") = Rs("Cantidad")
            drPoliza.Item("Descripcion") = Rs("Descripcion").ToString()
            drPoliza.Item("Agrupar") = Rs("Agrupar").ToString()
            drPoliza.Item("Orden") = Rs("Orden").ToString()
            drPoliza.Item("Concepto") = Rs("Concepto").ToString()
            dtDetallePoliza.Rows.Add(drPoliza)
            Contador = Contador + 1
            ' Maximum is kept one above the count so Value never exceeds it; after 3 rows Maximum
            ' is 4 and Value is 3.
            Barra.Maximum = Contador + 1
            Barra.Value = Contador
        End While
        Rs.Close()

        PolizaOk = True
        PolizaHecha = True

        Barra.Value = 0
        ' Sum skips null Debe and Haber values; over no rows it would yield DBNull, which cannot
        ' go into a Decimal, hence the zero branch.
        If dtDetallePoliza.Rows.Count > 0 Then
            TotDebe = dtDetallePoliza.Compute("sum(Debe)", "")
            TotHaber = dtDetallePoliza.Compute("sum(Haber)", "")
        Else
            TotDebe = 0
            TotHaber = 0
        End If

        Txt_Folio.Text = ""

        ' Values fill columns by position: the 17 values run from Movimiento to Agrupar, the
        ' formatted totals fall into Debe and Haber, and Orden and Concepto stay null.
        dtDetallePoliza.Rows.Add("TOTALES", "", "", "", Nothing, "", Nothing, "", "", FormatNumber(TotDebe, 2), FormatNumber(TotHaber, 2), "", Nothing, Nothing, Nothing, "", "")


        ' Binding happens after the TOTALES row is added so the grid shows it as the last row.
        Grid.DataSource = dtDetallePoliza

        Txt_TotDebe.Text = FormatNumber(TotDebe, 2)
        Txt_TotHaber.Text = FormatNumber(TotHaber, 2)
        Barra.Value = Barra.Maximum
        Me.Text = " ( " & Contador & " ) Asientos Contables "

        Me.Cursor = Cursors.Default

        ' Saving needs at least one data row and exact decimal equality; Debe 100.00 against Haber
        ' 99.99 leaves the button disabled.
        If Contador >= 1 And TotDebe = TotHaber And PolizaOk = True And PolizaHecha = True Then
            Cmd_GrabarPoliza.Enabled = True
            Cmd_GrabarPoliza.Focus()
        Else
            Cmd_GrabarPoliza.Enabled = False
        End If
        Exit Sub
' Restores the cursor and closes any open reader, since an open reader blocks other commands on
' the shared connection.
L0:
        Me.Cursor = Cursors.Default
        If Rs IsNot Nothing AndAlso Not Rs.IsClosed Then Rs.Close()
        Cmd_GrabarPoliza.Enabled = False
        MsgBox(Err.Description, vbCritical, "Error ( RellenaGrid )")

    End Sub

    ''' <summary>
    ''' Adds one unbound grid row from the current reader record: for HABER the cost goes to the
    ''' credit column with Clave and the given name and order; otherwise it goes to debit with the
    ''' name looked up by TraeNomCuentaCtb, the cost center and OrdenCcosto.
    ''' </summary>
    Private Sub AgregaFila(ByRef DataGrid As DataGridView, ByRef Rs As SqlClient.SqlDataReader, ByVal Tipo As String, ByRef NomCuenta As String, ByRef Orden As Integer)
        With DataGrid
            If UCase(Trim(Tipo)) = "HABER" Then
                .Rows.Add(Trim(Rs("Movimiento")), Trim(Rs("Poliza")), Trim(Rs("Id_Empresa")), Trim(Rs("Id_Sucursal")), Format(Rs("Fecha"), "dd/MM/yyyy"), Trim(Rs("Tipo") & " " & Format(Rs("folio"), "000000")), Cuenta, Trim(NomCuenta), Trim(Clave), "0", FormatNumber(Rs("Costo"), 2), Trim(Rs("Articulo")), FormatNumber(Rs("CostoNeto"), 2), FormatNumber(Rs("Cantidad"), 2), Trim(Rs("Nombre")), Trim(Orden))
            Else
                .Rows.Add(Trim(Rs("Movimiento")), Trim(Rs("Poliza")), Trim(Rs("Id_Empresa")), Trim(Rs("id_sucursal")), Format(Rs("Fecha"), "dd/MM/yyyy"), Trim(Rs("Tipo") & " " & Format(Rs("folio"), "000000")), Cuenta, TraeNomCuentaCtb(Glb_Id_Empresa, Cuenta), Trim(Rs("CentroCosto")), FormatNumber(Rs("Costo"), 2), "0", "", FormatNumber(Rs("CostoNeto"), 2), FormatNumber(Rs("Cantidad"), 2), Trim(Rs("Nombre")), Trim(OrdenCcosto))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Adds Debe and Haber to the running totals and writes status, line count and totals to the
    ''' polizascaptura header; for example 500/500 plus Debe 200 gives 700/500, status DESCUADRE and
    ''' Cifra 1,200.00.
    ''' </summary>
    Private Function Total_Poliza(Poliza As String, ByVal Debe As Decimal, ByVal Haber As Decimal, Renglon As Integer) As Boolean
        On Error GoTo L0

        Dim SqlCadena As String, SqlUpdate As String
        Dim Rs As SqlDataReader
        Total_Poliza = False


        TotDebe = TotDebe + Debe
        TotHaber = TotHaber + Haber

        Dim Estatus As String
        If TotDebe <> TotHaber Then
            Estatus = "DESCUADRE"
        Else
            Estatus = "AGREGAR"
        End If

        SqlUpdate = ""
        SqlUpdate = SqlUpdate & " Estatus   = '" & Estatus & "', "
        SqlUpdate = SqlUpdate & " Renglones = '" & Renglon & "', "
        SqlUpdate = SqlUpdate & " Debe      = '" & FormatNumber(TotDebe, 2) & "', "
        SqlUpdate = SqlUpdate & " Haber     = '" & FormatNumber(TotHaber, 2) & "',"
        SqlUpdate = SqlUpdate & " Cifra     = '" & FormatNumber(TotDebe + TotHaber, 2) & "'"

        Dim Trans_Update As SqlTransaction
        Trans_Update = Glb_cnnServer.BeginTransaction

        ' The header is committed only when the update reports at least one affected row;
        ' otherwise it is rolled back and the function returns False.
        If Modifica_TablaOFI("polizascaptura", SqlUpdate, "poliza = '" & Poliza & "'", Trans_Update, False) <= 0 Then
            MsgBox("Error al modificar totales en tabla de Polizas en Captura ", vbCritical, "Poliza " & Poliza)
            Trans_Update.Rollback()
            Exit Function
        Else
            Trans_Update.Commit()
        End If

        ' True is reached only after a commit.
        Total_Poliza = True
        Exit Function
L0:
        MsgBox(Err.Description, vbCritical, "Error al actualizar la caratula de la poliza")

    End Function

    ''' <summary>
    ''' Returns False when the account does not exist for the company, when Afectable is NO, or when
    ''' Baja is anything but NO; both checks ignore case and spaces, so Afectable "si" with Baja "
    ''' no " gives True.
    ''' </summary>
    Private Function ValidaCuenta(ByVal Id_Empresa As String, ByVal Cuenta As String)
        On Error GoTo L0
        Dim SqlCadena As String

        SqlCadena = "Select Afectable, Baja From CuentasCtb                   "
        SqlCadena = SqlCadena & " Where Id_Empresa = @Id_Empresa     "
        SqlCadena = SqlCadena & " And Id_cuentactb = @Cuenta         "

        Dim cmd As New SqlClient.SqlCommand(SqlCadena, Glb_cnnServer)
        cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Id_Empresa))
        cmd.Parameters.AddWithValue("@Cuenta", Trim(Cuenta))
        Dim Rs As SqlClient.SqlDataReader = cmd.ExecuteReader()

        ' A missing account returns before Read, which would otherwise fail on an empty reader.
        If Rs.HasRows = False Then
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
        Exit Function
L0:
        MsgBox(Err.Description, vbCritical, "Error ( ValidaCuenta )")
        ValidaCuenta = False
    End Function

    ''' <summary>
    ''' Refills the branch list, then selects the global branch unless Txt_Id_Sucursal holds a
    ''' value, which takes precedence.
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
        ' Errors during resizing are ignored, so a form shrunk below the panel heights does not
        ' stop the handler.
        On Error Resume Next
        SSTab.Height = Me.Height - FrameConsultas.Height - 40
        Grid.Height = SSTab.Height - 40
    End Sub

    ''' <summary>
    ''' Runs for every painted cell and sets colors from the row data: yellow for TOTALES, khaki for
    ''' a positive debit, white otherwise.
    ''' </summary>
    Private Sub Grid_CellPainting(sender As Object, e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles Grid.CellPainting

        If e.RowIndex >= 0 Then

            If Grid.Rows(e.RowIndex).Cells("ColMovimiento").Value.ToString.Trim.ToUpper = "TOTALES" Then
                Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Yellow
            Else
                ' Debe is read from the row bound to this grid row, so sorting does not affect it.
                Dim DebeFila As Object = CType(Grid.Rows(e.RowIndex).DataBoundItem, DataRowView)("Debe")
                If Not IsDBNull(DebeFila) AndAlso DebeFila > 0 Then
                    Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Khaki
                Else
                    Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
                End If
            End If

            ' An empty account name, which includes the TOTALES row, or NO EXISTE is shown in
            ' salmon.
            If Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.Length > 0 And Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.ToUpper <> "NO EXISTE" Then
                Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = Color.LightYellow
            Else
                Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = Color.LightSalmon
            End If
            ' Green marks rows that already carry a policy value; empty ones show salmon.
            If Grid.Rows(e.RowIndex).Cells("ColPoliza").Value.ToString.Trim.Length > 0 Then
                Grid.Rows(e.RowIndex).Cells("ColPoliza").Style.BackColor = Color.LawnGreen
            Else
                Grid.Rows(e.RowIndex).Cells("ColPoliza").Style.BackColor = Color.LightSalmon
            End If
            Grid.Rows(e.RowIndex).Cells("ColDebe").Style.BackColor = Color.LightGreen
            Grid.Rows(e.RowIndex).Cells("ColHaber").Style.BackColor = Color.LightSalmon

        End If

    End Sub

    Private Sub DpFechaFin_LostFocus(sender As Object, e As System.EventArgs) Handles DpFechaFin.LostFocus
        dpFechaPoliza.Value = DpFechaFin.Value
    End Sub

    ''' <summary>
    ''' Saves the preview as policies in capture, after checking that there is something to save and
    ''' that every account exists.
    ''' </summary>
    Private Sub Cmd_GrabarPoliza_Click(sender As Object, e As System.EventArgs) Handles Cmd_GrabarPoliza.Click
        ' The count includes the TOTALES row, so this rejects a grid holding at most one other
        ' row, which also covers the cleared table after a save.
        If Me.Grid.Rows.Count <= 2 Then
            MsgBox("No Se Encontraron Registros Para Generar La Poliza, Verifica", vbCritical, "Sin Registros")
            Exit Sub
        End If
        Dim strResultado(4) As String

        ' Rows whose account name is NO EXISTE block the save; the same text is what turns the
        ' name cell salmon in the grid.
        If dtDetallePoliza.Compute("count(cuenta)", "NombreCta='NO EXISTE'") > 0 Then
            MsgBox("Imposible generar la Poliza cuando hay cuentas No Existentes, revice su informacion", vbExclamation, "Informacion Incorrecta")
            Exit Sub
        End If
        ' Passes the whole detail table, TOTALES row included, with the series text and policy
        ' date; the result is a string array read below.
        strResultado = SP_Genera_PolizaxMovto(dtDetallePoliza, Glb_Id_Empresa.Trim, txtSeriePoliza.Text.Trim, dpFechaPoliza.Value, "", "CLIEDOCTA", 1)

        ' Element 1 equal to zero counts as success, and element 0 is shown as the number of
        ' policies created.
        If strResultado(1) = 0 Then
            MsgBox("Se Generaron " & strResultado(0) & "  Polizas en Captura Correctamente", vbInformation, "Generacion de Polizas")
            Me.Cursor = Cursors.Default
            Me.Cmd_GrabarPoliza.Enabled = False
            ' Clearing the table and disabling the button stop the same rows being sent twice
            ' until the next refresh.
            dtDetallePoliza.Rows.Clear()
            Me.Grid.DataSource = dtDetallePoliza
        Else
            MsgBox("La Poliza no pudo registrarse Correctamente, verifique informacion e intente nuevamente ", vbInformation, "Generacion de Polizas")
        End If
    End Sub

End Class
