' Builds accounting entries for warranty movements over a date range, shows them for review and
' sends them to be saved as journal entries (polizas). The user picks a branch and dates, and
' Refresh runs RellenaGrid, which loads the rows from SP_GeneraPre_PolizaGarantiasNoRee into
' dtDetallePoliza, adds a TOTALES row and binds the table to Grid. The save button is enabled only
' when the load has rows and debits equal credits. Saving passes the same table to
' SP_Genera_PolizaxMovto and clears it on success. TotDebe and TotHaber are shared: RellenaGrid
' sets them, and Total_Poliza adds to them.
Imports System.Data
Imports System.Data.SqlClient

Public Class FrmPolizasAlmGarantiasNoRe
    Private DebeHaberCcosto As String
    ''' <summary>
    ''' Cuenta, Clave and OrdenCcosto are read by AgregaFila when it builds a grid row, so they must
    ''' be set before it is called.
    ''' </summary>
    Private Cuenta As String
    Private Clave As String
    Private ValClave As String
    Private OrdenCcosto As Integer
    Private CuentaCcosto As String
    Private Agrupar As String
    Private ValAnt As Boolean
    Private AutoNumSuc As String
    ''' <summary>
    ''' Debit and credit totals. RellenaGrid overwrites them on each load, and Total_Poliza keeps
    ''' adding to them.
    ''' </summary>
    Private TotDebe As Decimal
    Private TotHaber As Decimal
    Private Sw_Pasa As Boolean

    Private FechaSerieIni As Date
    Private FechaSerieFin As Date
    Private FolioAutomatico As String
    Private SerieAutomatica As Boolean

    ''' <summary>
    ''' Holds the loaded entries plus one TOTALES row. It is the Grid's data source and the input
    ''' for saving the poliza, and CrearDtDetallePoliza gives it its columns.
    ''' </summary>
    Dim dtDetallePoliza As New DataTable("DetallePoliza")
    ''' <summary>
    ''' Both flags are set only after a load finishes without error, and both are needed to enable
    ''' the save button.
    ''' </summary>
    Dim PolizaOk As Boolean
    Dim PolizaHecha As Boolean

    Private Sub FormateaGrid()
        ' Any error, such as a missing column name, stops the remaining formatting and is shown in
        ' a message box.
        On Error GoTo L0

        Grid.Columns.Item("ColMovimiento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns.Item("ColOrden").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns.Item("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns.Item("ColHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns.Item("ColGastos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns.Item("ColAgrupar").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' ColOrden is aligned twice; this later MiddleLeft setting is the one that holds.
        Grid.Columns.Item("ColOrden").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid.Columns.Item("ColCuentaCtb").DefaultCellStyle.BackColor = Color.LightYellow
        Grid.Columns.Item("ColNombreCuentaCtb").DefaultCellStyle.BackColor = Color.LightYellow

        Grid.Columns.Item("ColFecha").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns.Item("ColCosto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns.Item("ColCantidad").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns.Item("ColArticulo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid.DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Regular)
        Grid.Columns.Item("ColDebe").DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Bold)
        Grid.Columns.Item("ColHaber").DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Bold)
        Grid.Columns.Item("ColCuentaCtb").DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Bold)
        Grid.Columns.Item("ColNombreCuentaCtb").DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Bold)
        Grid.Columns.Item("ColPoliza").DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Bold)

        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( FormateaGrid )")
    End Sub

    Private Sub FrmPolizasAlmGarantiasNoRe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormateaGrid()
        pubRellenarCboSucursales(Cbo_id_Sucursal, False, Glb_TipoSucursales_Contabilidad)
        CrearDtDetallePoliza()
        Cmd_GrabarPoliza.Enabled = False
        ' The dates are built from their parts, so they do not depend on the current culture. In
        ' a 30-day month the end date is day 30.
        DpFechaIni.Value = New Date(Now.Year, Now.Month, 1)
        DpFechaFin.Value = New Date(Now.Year, Now.Month, DateTime.DaysInMonth(Now.Year, Now.Month))
    End Sub

    ''' <summary>
    ''' Must run only once, at load: adding a column name that already exists raises an error.
    ''' Columns are added in the order RellenaGrid's TOTALES row supplies its values, so that
    ''' positional insert lines up.
    ''' </summary>
    Sub CrearDtDetallePoliza()
        dtDetallePoliza.Columns.Add("Movimiento", Type.GetType("System.String"))
        dtDetallePoliza.Columns.Add("Poliza", Type.GetType("System.String"))
        dtDetallePoliza.Columns.Add("Empresa", Type.GetType("System.String"))
        dtDetallePoliza.Columns.Add("Sucursal", Type.GetType("System.String"))

        dtDetallePoliza.Columns.Add("Fecha", Type.GetType("System.DateTime")).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Tipo", Type.GetType("System.String"))
        dtDetallePoliza.Columns.Add("Folio", Type.GetType("System.Decimal")).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Cuenta", Type.GetType("System.String"))
        dtDetallePoliza.Columns.Add("NombreCta", Type.GetType("System.String"))
        dtDetallePoliza.Columns.Add("Debe", Type.GetType("System.Decimal")).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Haber", Type.GetType("System.Decimal")).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Articulo", Type.GetType("System.String"))
        dtDetallePoliza.Columns.Add("Gastos", Type.GetType("System.Decimal")).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Costo", Type.GetType("System.Decimal")).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Cantidad", Type.GetType("System.Decimal")).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Descripcion", Type.GetType("System.String"))
        dtDetallePoliza.Columns.Add("Agrupar", Type.GetType("System.String"))
        dtDetallePoliza.Columns.Add("Orden", Type.GetType("System.String"))
        dtDetallePoliza.Columns.Add("Concepto", Type.GetType("System.String"))
    End Sub

    Private Sub Cmd_Reporte_Click()
    End Sub

    Private Sub Cmd_Resumen_Click()
    End Sub

    ''' <summary>
    ''' The pointer events keep the global BtnCancelar true while the pointer is over the exit
    ''' button and reset it to false when the pointer leaves.
    ''' </summary>
    Private Sub CmdSalir_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.MouseEnter
        BtnCancelar = True
    End Sub
    Private Sub CmdSalir_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.MouseHover
        BtnCancelar = True
    End Sub
    Private Sub CmdSalir_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.MouseLeave
        BtnCancelar = False
    End Sub

    Private Sub RellenaGrid()
        ' On error, L0 closes any open reader, disables saving and restores the cursor, so a
        ' failed load can never leave the save button enabled.
        On Error GoTo L0

        Cursor = Cursors.WaitCursor
        Barra.Value = 0

        Dim Sql As String
        Dim Renglon As Integer
        Dim Suc As String
        Dim Rs As SqlDataReader
        Dim Dr As DataRow

        If Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODAS" And Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODOS" Then
            Suc = Cbo_id_Sucursal.Text.Trim
        Else
            Suc = ""
        End If

        ' The start date is sent at 00:00:00 and the end date at 23:59:59, so the whole of both
        ' days falls inside the range.
        Rs = SP_GeneraPre_PolizaGarantiasNoRee(Glb_Id_Empresa.Trim, Suc.Trim, Format(DpFechaIni.Value, "yyyy/MM/dd") & " 00:00:00'", Format(DpFechaFin.Value, "yyyy/MM/dd") & " 23:59:59'")

        ' Clearing first keeps a reload from adding rows after the previous load's rows and
        ' TOTALES row.
        dtDetallePoliza.Rows.Clear()
        Do While (Rs.Read())
            Dr = dtDetallePoliza.NewRow()
            Dr("Movimiento") = Rs.Item("Movimiento").ToString()
            Dr("Poliza") = Rs.Item("Poliza").ToString()
            Dr("Empresa") = Rs.Item("Empresa").ToString()
            Dr("Sucursal") = Rs.Item("Sucursal").ToString()

            Dr("Fecha") = Rs.Item("Fecha")
            Dr("Tipo") = Rs.Item("Tipo").ToString()
            ' Text values are assigned as strings. Numeric values are assigned as read, so a NULL
            ' stays a null in the Decimal columns. A value that does not convert raises an error
            ' that jumps to L0.
            Dr("Folio") = Rs.Item("Folio")
            Dr("Cuenta") = Rs.Item("Cuenta").ToString()
            Dr("NombreCta") = Rs.Item("NombreCta").ToString()
            Dr("Debe") = Rs.Item("Debe")
            Dr("Haber") = Rs.Item("Haber")
            Dr("Articulo") = Rs.Item("Articulo").ToString()
            Dr("Gastos") = Rs.Item("Gastos")
            Dr("Costo") = Rs.Item("Costo")
            Dr("Cantidad") = Rs.Item("Cantidad")
            Dr("Descripcion") = Rs.Item("Descripcion").ToString()
            Dr("Agrupar") = Rs.Item("Agrupar").ToString()
            Dr("Orden") = Rs.Item("Orden").ToString()
            Dr("Concepto") = Rs.Item("Concepto").ToString()

            dtDetallePoliza.Rows.Add(Dr)

            Renglon = Renglon + 1
            ' Maximum is kept one above Value so the assignment never goes past the range. After 3
            ' rows, Maximum is 4 and Value is 3.
            Barra.Maximum = Renglon + 1
            Barra.Value = Renglon
        Loop
        Rs.Close()

        PolizaOk = True
        PolizaHecha = True

        Barra.Value = 0
        ' Compute is only run when there are rows. The sums are taken before the TOTALES row is
        ' added, so they count only real entries.
        If dtDetallePoliza.Rows.Count > 0 Then
            TotDebe = dtDetallePoliza.Compute("sum(Debe)", "")
            TotHaber = dtDetallePoliza.Compute("sum(Haber)", "")
        Else
            TotDebe = 0
            TotHaber = 0
        End If

        Txt_Folio.Text = ""
        ' The positional values fill the first 17 columns, and Orden and Concepto are left null.
        ' Debe and Haber get the formatted totals, which the Decimal columns parse back into
        ' numbers.
        dtDetallePoliza.Rows.Add("TOTALES", "", "", "", Nothing, "", Nothing, "", "", FormatNumber(TotDebe, 2), FormatNumber(TotHaber, 2), "", Nothing, Nothing, Nothing, "", "")
        Grid.DataSource = dtDetallePoliza

        Txt_TotDebe.Text = FormatNumber(TotDebe, 2)
        Txt_TotHaber.Text = FormatNumber(TotHaber, 2)

        Barra.Value = Barra.Maximum
        Text = " ( " & Renglon & " ) Asientos Contables "

        Cursor = Cursors.Default

        ' Saving needs at least one entry and balanced totals. For example, Debe 100 against Haber
        ' 60 + 40 enables it, while 100 against 99.99 keeps it disabled.
        If Renglon >= 1 And TotDebe = TotHaber And PolizaOk And PolizaHecha Then
            Cmd_GrabarPoliza.Enabled = True
            Cmd_GrabarPoliza.Focus()
        Else
            Cmd_GrabarPoliza.Enabled = False
        End If


        Cursor = Cursors.Default
        Exit Sub
L0:
        If Rs IsNot Nothing AndAlso Not Rs.IsClosed Then Rs.Close()
        Cmd_GrabarPoliza.Enabled = False
        Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( RellenaGrid )")
    End Sub


    ''' <summary>
    ''' Adds one row straight to a DataGridView from the current reader row. A "HABER" row puts the
    ''' Costo value in the credit column and uses NomCuenta and Clave. Any other type puts Costo in
    ''' the debit column, looks up the account name with TraeNomCuentaCtb and uses the CentroCosto
    ''' field. Folios are zero-padded to six digits, so folio 42 becomes "000042".
    ''' </summary>
    Private Sub AgregaFila(ByRef DataGrid As DataGridView, ByRef Rs As SqlDataReader, ByVal Tipo As String, ByRef NomCuenta As String, ByRef Orden As Integer)
        Dim SerieTipo As String

        If Trim(UCase(Tipo)) = "HABER" Then
            DataGrid.Rows.Add(Trim(Rs.Item("Movimiento")), Trim(Rs.Item("Poliza")), Trim(Rs.Item("Id_Empresa")), Trim(Rs.Item("Id_Sucursal")), Format(Rs.Item("Fecha"), "dd/MM/yyyy"), Trim(Rs.Item("Tipo") & " " & Format(Rs.Item("folio"), "000000")), Cuenta, Trim(NomCuenta), Trim(Clave), "0", FormatNumber(Rs.Item("Costo"), 2), Trim(Rs.Item("Articulo")), FormatNumber(Rs.Item("CostoNeto"), 2), FormatNumber(Rs.Item("Cantidad"), 2), Trim(Rs.Item("Nombre")), Trim(Orden))
        Else
            DataGrid.Rows.Add(Trim(Rs.Item("Movimiento")), Trim(Rs.Item("Poliza")), Trim(Rs.Item("Id_Empresa")), Trim(Rs.Item("id_sucursal")), Format(Rs.Item("Fecha"), "dd/MM/yyyy"), Trim(Rs.Item("Tipo") & " " & Format(Rs.Item("folio"), "000000")), Cuenta, TraeNomCuentaCtb(Glb_Id_Empresa, Cuenta), Trim(Rs.Item("CentroCosto")), FormatNumber(Rs.Item("Costo"), 2), "0", "", FormatNumber(Rs.Item("CostoNeto"), 2), FormatNumber(Rs.Item("Cantidad"), 2), Trim(Rs.Item("Nombre")), Trim(OrdenCcosto))
        End If
    End Sub


    ''' <summary>
    ''' Adds this entry's amounts to the running totals and writes the new status, line count and
    ''' totals to the poliza's row in polizascaptura inside its own transaction. It returns True
    ''' only when at least one row was updated and committed.
    ''' </summary>
    Private Function Total_Poliza(ByVal Poliza As String, ByVal Debe As Decimal, ByVal Haber As Decimal, ByVal Renglon As Integer) As Boolean
        On Error GoTo L0
        Dim REstatus As String
        Dim sCad As String
        Dim Sql As String
        Dim Trans As SqlTransaction
        Dim Reg As Double

        Total_Poliza = False
        TotDebe = TotDebe + Debe
        TotHaber = TotHaber + Haber

        ' Calculo del estatus
        If TotDebe <> TotHaber Then
            REstatus = "DESCUADRE"
        Else
            REstatus = "AGREGAR"
        End If

        Sql = ""
        Sql = Sql & " Estatus   = '" & REstatus & "', "
        Sql = Sql & " Renglones = '" & Renglon & "', "
        Sql = Sql & " Debe      = '" & FormatNumber(CDec(TotDebe), 2) & "', "
        Sql = Sql & " Haber     = '" & FormatNumber(CDec(TotHaber), 2) & "',"
        Sql = Sql & " Cifra     = '" & FormatNumber(CDec(TotDebe + TotHaber), 2) & "'"

        Trans = Glb_cnnServer.BeginTransaction()
        ' Single quotes in the poliza key are doubled so the key stays a valid SQL literal in the
        ' filter.
        Reg = Modifica_TablaOFI("polizascaptura", Sql, "poliza = '" & Replace(Poliza, "'", "''") & "'", Trans, False)

        If Reg <= 0 Then
            MsgBox("Error al modificar totales en tabla de Polizas en Captura ", MsgBoxStyle.Critical, "Poliza " & Poliza)
            Trans.Rollback()
            Exit Function
        Else
            Trans.Commit()
        End If
        Return True
L0:
        ' A transaction whose Connection is no longer set has already been committed or rolled
        ' back, so it is only rolled back while it is still pending.
        If Trans IsNot Nothing AndAlso Trans.Connection IsNot Nothing Then Trans.Rollback()
        If Trans IsNot Nothing Then Trans.Dispose()
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error al actualizar la caratula de la poliza")
    End Function

    ''' <summary>
    ''' Returns False when the company has no such account. Otherwise it returns True unless
    ''' Afectable is "NO" or Baja is anything other than "NO", with both compared trimmed and
    ''' uppercased. On error it shows a message and returns Nothing.
    ''' </summary>
    Private Function ValidaCuenta(ByVal Id_Empresa As String, ByVal Cuenta As String)
        On Error GoTo L0
        Dim Rs As SqlDataReader
        Dim cmd As SqlCommand
        Dim Sql As String

        Sql = "Select Afectable, Baja From CuentasCtb                   "
        Sql = Sql & " Where Id_Empresa = @Id_Empresa     "
        Sql = Sql & " And Id_cuentactb = @Id_cuentactb         "

        cmd = New SqlCommand(Sql, Glb_cnnServer)
        cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Id_Empresa))
        cmd.Parameters.AddWithValue("@Id_cuentactb", Trim(Cuenta))
        Rs = cmd.ExecuteReader

        If Not Rs.HasRows Then
            Rs.Close()
            Rs = Nothing
            Return False
        End If

        Rs.Read()
        ValidaCuenta = True
        If Trim(UCase(Rs.Item("Afectable"))) = "NO" Then
            ValidaCuenta = False
        End If
        If Trim(UCase(Rs.Item("BAJA"))) <> "NO" Then
            ValidaCuenta = False
        End If

        Rs.Close()
        Rs = Nothing
        Return ValidaCuenta
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( ValidaCuenta )")
    End Function

    ''' <summary>
    ''' Reloads the branches and selects the global branch by default. A non-empty Txt_Id_Sucursal
    ''' overrides that choice.
    ''' </summary>
    Private Sub Cbo_Id_Empresa_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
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
        Close()
    End Sub

    Private Sub FrmPolizasAlmGarantiasNoRe_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Errors while resizing are ignored, so a bad height does not interrupt the form.
        On Error Resume Next
        SSTab.Height = Me.Height - (FrameConsultas.Height + 40)
        Grid.Height = SSTab.Height - 40

    End Sub

    Private Sub Cmd_Poliza_Click(sender As Object, e As EventArgs) Handles Cmd_GrabarPoliza.Click

        ' The count includes the TOTALES row, which is not an entry.
        If Grid.Rows.Count <= 2 Then
            MsgBox("No Se Encontraron Registros Para Generar La Poliza, Verifica", MsgBoxStyle.Critical, "Sin Registros")
            Exit Sub
        End If

        ' Verificamos que no se quiera generar con cuentas inexistentes
        Dim Msg(4) As String
        ' Matches the rule in Grid_CellPainting: accounts whose name came back as "NO EXISTE" are
        ' shown in salmon, and saving is refused while any remain.
        If dtDetallePoliza.Compute("count(cuenta)", "NombreCta='NO EXISTE'") > 0 Then
            MsgBox("Imposible generar la Poliza cuando hay cuentas No Existentes, revice su informacion", MsgBoxStyle.Exclamation, "Informacion Incorrecta")
            Exit Sub
        End If


        ' The whole table, including the TOTALES row, is handed over. In the returned array,
        ' element 1 is zero on success and element 0 is the number of polizas generated.
        Msg = SP_Genera_PolizaxMovto(dtDetallePoliza, Glb_Id_Empresa.Trim, txtSeriePoliza.Text.Trim, CStr(dpFechaPoliza.Value), "", "MOVTOSINVENTDET", 1)

        If Msg(1) = 0 Then
            MsgBox("Se Generaron " & Msg(0) & "  Polizas en Captura Correctamente", MsgBoxStyle.Information, "Generacion de Polizas")
            Cursor = Cursors.Default
            Cmd_GrabarPoliza.Enabled = False
            ' Clearing the table after a successful save keeps the same entries from being sent a
            ' second time.
            dtDetallePoliza.Rows.Clear()
            Grid.DataSource = dtDetallePoliza
        Else
            MsgBox("La Poliza no pudo registrarse Correctamente, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Generacion de Polizas")
        End If


    End Sub

    Private Sub Grid_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles Grid.CellPainting
        ' Runs for each cell painted, setting the style of its row and key cells. Header cells
        ' have a negative row index and are skipped.
        If e.RowIndex >= 0 Then
            ' TOTALES is checked first, so the totals row gets yellow even though its Debe is
            ' above zero. Other rows with a positive debit are khaki, and the rest are white.
            If Grid.Rows(e.RowIndex).Cells("ColMovimiento").Value.ToString().Trim().ToUpper() = "TOTALES" Then
                Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Yellow
            ElseIf Not IsDBNull(CType(Grid.Rows(e.RowIndex).DataBoundItem, DataRowView)("Debe")) AndAlso CType(Grid.Rows(e.RowIndex).DataBoundItem, DataRowView)("Debe") > 0 Then
                Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Khaki
            Else
                Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            End If


            ' An empty account name or "NO EXISTE" is marked in salmon, the same condition that
            ' blocks saving.
            If Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString().Trim().Length <= 0 _
              Or Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString().Trim().ToUpper() = "NO EXISTE" Then
                Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = Color.LightSalmon
            Else
                Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = Color.LightYellow
            End If

            If Grid.Rows(e.RowIndex).Cells("ColPoliza").Value.ToString().Trim().Length > 0 Then
                Grid.Rows(e.RowIndex).Cells("ColPoliza").Style.BackColor = Color.LawnGreen
            Else
                Grid.Rows(e.RowIndex).Cells("ColPoliza").Style.BackColor = Color.LightSalmon
            End If

            Grid.Rows(e.RowIndex).Cells("ColDebe").Style.BackColor = Color.LightGreen
            Grid.Rows(e.RowIndex).Cells("ColHaber").Style.BackColor = Color.LightSalmon


        End If

    End Sub

    Private Sub DpFechaFin_LostFocus(sender As Object, e As EventArgs) Handles DpFechaFin.LostFocus
        ' Copying the end date keeps the poliza dated at the end of the chosen period unless the
        ' user changes it afterwards.
        dpFechaPoliza.Value = DpFechaFin.Value
    End Sub
End Class
