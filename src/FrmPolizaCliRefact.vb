' Lists accounting entries built by a stored-procedure wrapper for the chosen company, branch and
' date range, then posts them as journal entries in capture. On load the grid is styled, the
' branch combo is filled, and the columns of dtDetallePoliza are created; that table must exist
' before RellenaGrid can copy reader rows into it by column name. RellenaGrid fills the table,
' sums Debe and Haber into the TotDebe and TotHaber fields, appends a TOTALES row and enables
' Cmd_GrabarPoliza only when the sums match. Cmd_Poliza_Click hands the whole table to
' SP_Genera_PolizaxMovto. Grid_CellPainting colours rows and cells from the bound values.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient

Public Class FrmPolizaCliRefact
    Dim Clave As String, ValClave As String, Cuenta As String, Agrupar As String, AutoNumSuc As String
    Dim CuentaCcosto As String, DebeHaberCcosto As String, ValAnt As Boolean, Sw_Pasa As Boolean
    Dim OrdenCcosto As Integer, TotDebe As Decimal, TotHaber As Decimal

    Dim FechaSerieIni As Date, FechaSerieFin As Date, FolioAutomatico As String, SerieAutomatica As Boolean
    Dim dtDetallePoliza As New DataTable("DetallePoliza")
    Dim PolizaOk As Boolean
    Dim PolizaHecha As Boolean

    Private Sub FormateaGrid()
        ' If a named column is missing from the grid, the handler shows the message and the
        ' remaining styling steps are skipped.
        On Error GoTo L0

        Grid.Columns("ColMovimiento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColOrden").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid.Columns("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColGastos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColAgrupar").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' ColOrden was set to MiddleCenter above; this later assignment replaces it, so the column
        ' ends up left aligned.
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
        MsgBox(Err.Description, vbCritical + vbOKOnly, "Error ( FormateaGrid )")
    End Sub

    Private Sub FrmPoliasCliRefact_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FormateaGrid()
        pubRellenarCboSucursales(Cbo_id_Sucursal, False, Glb_TipoSucursales_Contabilidad)
        CrearDtDetallePoliza()
        ' Posting stays disabled until RellenaGrid has loaded at least one row with matching Debe
        ' and Haber totals.
        Cmd_GrabarPoliza.Enabled = False
        ' The dates are built from their parts, so they do not depend on the current culture.
        DpFechaIni.Value = New Date(Now.Year, Now.Month, 1)
        ' DaysInMonth gives the last day of the current month, so the default range covers the
        ' whole month, for example day 1 to day 30 in a 30-day month.
        DpFechaFin.Value = New Date(Now.Year, Now.Month, DateTime.DaysInMonth(Now.Year, Now.Month))

    End Sub

    ''' <summary>
    ''' Each call adds the columns again, and a DataTable throws on a duplicate column name, so this
    ''' must run only once, as it does from Load. The column order matters because RellenaGrid adds
    ''' the TOTALES row by position.
    ''' </summary>
    Public Sub CrearDtDetallePoliza()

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

    Private Sub CmdSalir_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.MouseEnter

        ' BtnCancelar is True only while the pointer is over cmdSalir and is reset on MouseLeave.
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

        Dim Renglon As Integer

        Dim rs As SqlClient.SqlDataReader
        Dim dtrNueva As DataRow
        Dim mSucursal As String

        If Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODAS" And Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODOS" Then mSucursal = Cbo_id_Sucursal.Text.Trim Else mSucursal = ""

        ' The start bound is midnight of DpFechaIni and the end bound is the last second of
        ' DpFechaFin, so both end days are included in full.
        rs = SP_GeneraPre_PolizaCliRefact(Glb_Id_Empresa.Trim, mSucursal.Trim, Format(DpFechaIni.Value, "yyyy/MM/dd") + " 00:00:00'", Format(DpFechaFin.Value, "yyyy/MM/dd") + " 23:59:59'")
        ' Earlier results, including the previous TOTALES row, are discarded before the new rows
        ' are read.
        dtDetallePoliza.Rows.Clear()

        While rs.Read
            dtrNueva = dtDetallePoliza.NewRow()
            dtrNueva.Item("Movimiento") = rs("Movimiento").ToString
            dtrNueva.Item("Poliza") = rs("Poliza").ToString
            dtrNueva.Item("Empresa") = rs("Empresa").ToString
            dtrNueva.Item("Sucursal") = rs("Sucursal").ToString
            dtrNueva.Item("Fecha") = rs("Fecha")
            dtrNueva.Item("Tipo") = rs("Tipo").ToString
            ' Text values are copied as text. Folio, Debe, Haber, Gastos, Costo and Cantidad are
            ' copied as they come, so a NULL stays null in these Decimal columns.
            dtrNueva.Item("Folio") = rs("Folio")
            dtrNueva.Item("Cuenta") = rs("Cuenta").ToString
            dtrNueva.Item("NombreCta") = rs("NombreCta").ToString
            dtrNueva.Item("Debe") = rs("Debe")
            dtrNueva.Item("Haber") = rs("Haber")
            dtrNueva.Item("Articulo") = rs("Articulo").ToString
            dtrNueva.Item("Gastos") = rs("Gastos")
            dtrNueva.Item("Costo") = rs("Costo")
            dtrNueva.Item("Cantidad") = rs("Cantidad")
            dtrNueva.Item("Descripcion") = rs("Descripcion").ToString
            dtrNueva.Item("Agrupar") = rs("Agrupar").ToString
            dtrNueva.Item("Orden") = rs("Orden").ToString
            dtrNueva.Item("Concepto") = rs("Concepto").ToString

            dtDetallePoliza.Rows.Add(dtrNueva)

            ' Maximum is kept one above Value so the assignment never goes out of range; after
            ' three rows Maximum is 4 and Value is 3.
            Renglon += 1
            Barra.Maximum = Renglon + 1
            Barra.Value = Renglon
        End While

        rs.Close()
        ' Both flags are set here before the enable check below, so that check turns on the row
        ' count and the balance.
        PolizaOk = True
        PolizaHecha = True

        ' The sums are taken before the TOTALES row is added, so that row is not counted in them.
        ' Compute skips null cells.
        Barra.Value = 0 : If dtDetallePoliza.Rows.Count > 0 Then
            TotDebe = dtDetallePoliza.Compute("sum(Debe)", "")
            TotHaber = dtDetallePoliza.Compute("sum(Haber)", "")
        Else
            TotDebe = 0
            TotHaber = 0
        End If
        Txt_Folio.Text = ""

        ' Seventeen values fill the first seventeen columns; Orden and Concepto keep their
        ' defaults. Debe and Haber receive the formatted totals, and the row stays in
        ' dtDetallePoliza, so the later count and posting calls see it too.
        dtDetallePoliza.Rows.Add("TOTALES", "", "", "", Nothing, "", Nothing, "", "", FormatNumber(TotDebe, 2), FormatNumber(TotHaber, 2), "", Nothing, Nothing, Nothing, "", "")
        Grid.DataSource = dtDetallePoliza
        Txt_TotDebe.Text = FormatNumber(TotDebe, 2)
        Txt_TotHaber.Text = FormatNumber(TotHaber, 2)

        Barra.Value = Barra.Maximum

        ' Renglon counts only the rows read from the reader, so twelve entries give the title "(
        ' 12 ) Asientos Contables".
        Me.Text = " ( " & CStr(Renglon) & " ) Asientos Contables "
        Cursor = Cursors.Default
        ' With 12 rows and totals of 1500.00 on both sides the button is enabled and focused; with
        ' 1500.00 against 1499.99 it stays disabled.
        If Renglon >= 1 And TotDebe = TotHaber And PolizaOk = True And PolizaHecha = True Then
            Cmd_GrabarPoliza.Enabled = True
            Cmd_GrabarPoliza.Focus()
        Else
            Cmd_GrabarPoliza.Enabled = False
        End If
        Exit Sub
L0:
        Cursor = Cursors.Default
        ' Closes a reader left open by a failed read, so the shared connection can run the next
        ' command.
        If rs IsNot Nothing AndAlso Not rs.IsClosed Then rs.Close()
        Cmd_GrabarPoliza.Enabled = False
        MsgBox(Err.Description, vbCritical + vbOKOnly, "Error ( RellenaGrid )")
    End Sub

    ''' <summary>
    ''' Adds the row straight to a DataGridView, reading the class fields Cuenta and Clave. Position
    ''' ten holds the debit and position eleven holds the credit: a "HABER" row puts Costo in the
    ''' credit slot and 0 in the debit slot, and any other type does the reverse. The folio is
    ''' padded to six digits, so folio 45 appears as the tipo followed by a space and "000045".
    ''' </summary>
    Private Sub AgregaFila(ByRef DataGrid As DataGridView, ByRef Rs As SqlDataReader, ByVal Tipo As String, ByRef NomCuenta As String, ByRef Orden As Integer)

        If Trim(UCase(Tipo)) = "HABER" Then
            DataGrid.Rows.Add(Trim(Rs.Item("Movimiento")),
                              Trim(Rs.Item("Poliza")),
                              Trim(Rs.Item("Id_Empresa")),
                              Trim(Rs.Item("Id_Sucursal")),
                              Format(Rs.Item("Fecha"), "dd/MM/yyyy"),
                              Trim(Rs.Item("Tipo") & " " & Format(Rs.Item("folio"), "000000")),
                              Cuenta,
                              Trim(NomCuenta),
                              Trim(Clave),
                              "0",
                              FormatNumber(Rs.Item("Costo"), 2),
                              Trim(Rs.Item("Articulo")),
                              FormatNumber(Rs.Item("CostoNeto"), 2),
                              FormatNumber(Rs.Item("Cantidad"), 2),
                              Trim(Rs.Item("Nombre")),
                              Trim(Orden))
        Else
            ' The debit branch takes the account name from TraeNomCuentaCtb and the order from the
            ' OrdenCcosto field; the NomCuenta and Orden arguments are not used here.
            DataGrid.Rows.Add(Trim(Rs.Item("Movimiento")),
                              Trim(Rs.Item("Poliza")),
                              Trim(Rs.Item("Id_Empresa")),
                              Trim(Rs.Item("id_sucursal")),
                              Format(Rs.Item("Fecha"), "dd/MM/yyyy"),
                              Trim(Rs.Item("Tipo") & " " & Format(Rs.Item("folio"), "000000")),
                              Cuenta,
                              TraeNomCuentaCtb(Glb_Id_Empresa, Cuenta),
                              Trim(Rs.Item("CentroCosto")),
                              FormatNumber(Rs.Item("Costo"), 2),
                              "0",
                              "",
                              FormatNumber(Rs.Item("CostoNeto"), 2),
                              FormatNumber(Rs.Item("Cantidad"), 2),
                              Trim(Rs.Item("Nombre")),
                              Trim(OrdenCcosto))
        End If
    End Sub

    ''' <summary>
    ''' Adds the given amounts to the running TotDebe and TotHaber fields and writes the new totals
    ''' to the polizascaptura row for Poliza. It returns True only after the commit, and False when
    ''' the update fails or an error is raised.
    ''' </summary>
    Private Function Total_Poliza(ByVal Poliza As String, ByVal Debe As Decimal, ByVal Haber As Decimal, ByVal Renglon As Integer) As Boolean

        On Error GoTo L0

        Dim Sql As String, Estatus As String

        Total_Poliza = False

        TotDebe = TotDebe + Debe
        TotHaber = TotHaber + Haber

        ' Example: a running debit of 100 plus 50 makes 150; against a credit total of 150 the
        ' status is AGREGAR and Cifra is 300.00. Any difference gives DESCUADRE.
        If TotDebe <> TotHaber Then
            Estatus = "DESCUADRE"
        Else
            Estatus = "AGREGAR"
        End If

        Sql = ""
        Sql = Sql & " Estatus   = '" & Estatus & "', "
        Sql = Sql & " Renglones = '" & CStr(Renglon) & "', "
        Sql = Sql & " Debe      = '" & FormatNumber(TotDebe, 2) & "', "
        Sql = Sql & " Haber     = '" & FormatNumber(TotHaber, 2) & "',"
        Sql = Sql & " Cifra     = '" & FormatNumber(TotDebe + TotHaber, 2) & "'"

        Dim Trans As SqlClient.SqlTransaction

        Trans = Glb_cnnServer.BeginTransaction()

        ' A result of zero or less is treated as a failure: the transaction is rolled back and the
        ' function returns False.
        If Modifica_TablaOFI("polizascaptura", Sql, "poliza = '" & Replace(Poliza, "'", "''") & "'", Trans, False) <= 0 Then
            MsgBox("Error al modificar totales en tabla de Polizas en Captura ", MsgBoxStyle.Critical, "Poliza " & Poliza)
            Trans.Rollback()
            Exit Function
        End If
        Trans.Commit()

        Return True
L0:
        ' SqlTransaction.Connection becomes Nothing after a commit or rollback, so this check
        ' avoids rolling back a transaction that has already ended.
        If Trans IsNot Nothing AndAlso Trans.Connection IsNot Nothing Then Trans.Rollback()
        MsgBox(Err.Description, vbCritical + vbOKOnly, "Error al actualizar la caratula de la poliza")
        Exit Function

    End Function

    ''' <summary>
    ''' Returns True only when the account exists for the company, Afectable is not "NO" and Baja is
    ''' exactly "NO", compared trimmed and in upper case. It has no declared type, so it returns
    ''' Object; on an error it shows a message and returns whatever value had been assigned by then.
    ''' </summary>
    Private Function ValidaCuenta(ByVal Id_Empresa As String, ByVal Cuenta As String)

        On Error GoTo L0

        Dim Sql As String

        Sql = "Select Afectable, Baja From CuentasCtb                   "
        Sql = Sql & " Where Id_Empresa = @Id_Empresa     "
        Sql = Sql & " And Id_cuentactb = @Id_CuentaCtb         "

        Dim Cmd As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Id_Empresa))
        Cmd.Parameters.AddWithValue("@Id_CuentaCtb", Trim(Cuenta))
        Dim Rs As SqlClient.SqlDataReader

        Rs = Cmd.ExecuteReader

        ' An account that is not found returns False without reading any columns.
        If Rs.HasRows = False Then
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
        If Rs IsNot Nothing AndAlso Not Rs.IsClosed Then Rs.Close()
        MsgBox(Err.Description, vbCritical + vbOKOnly, "Error ( ValidaCuenta )")
    End Function

    Private Sub Cbo_Id_Empresa_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Reloads the branches and selects the global branch, then a non-empty Txt_Id_Sucursal
        ' takes its place.
        pubRellenarCboSucursales(Cbo_id_Sucursal, False, Glb_TipoSucursales_Contabilidad)
        If Cbo_id_Sucursal.Items.Count >= 1 Then
            Cbo_id_Sucursal.Text = Trim(Glb_Id_Sucursal)
            If Trim(Txt_Id_Sucursal.Text) <> "" Then Cbo_id_Sucursal.Text = Trim(Txt_Id_Sucursal.Text)
        End If

    End Sub

    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub frmPolConsumo_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' Any error while resizing is ignored. With a form 700 high and a frame 150 high, SSTab
        ' becomes 510 and Grid becomes 470.
        On Error Resume Next
        SSTab.Height = (Me.Height - FrameConsultas.Height) - 40
        Grid.Height = SSTab.Height - 40
    End Sub
    Private Sub Cmd_Poliza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_GrabarPoliza.Click

        ' The row count includes the TOTALES row, so a count of two or less is treated as having
        ' nothing to post.
        If Grid.Rows.Count <= 2 Then
            MsgBox("No Se Encontraron Registros Para Generar La Poliza, Verifica", MsgBoxStyle.Critical, "Sin Registros")
            Exit Sub
        End If

        Dim MovtosXSerie(0 To 4) As String
        ' Unknown accounts are marked with the NombreCta text "NO EXISTE"; if any row has it,
        ' nothing is posted.
        If dtDetallePoliza.Compute("count(cuenta)", "NombreCta='NO EXISTE'") > 0 Then
            MsgBox("Imposible generar la Poliza cuando hay cuentas No Existentes, revice su informacion", MsgBoxStyle.Exclamation, "Informacion Incorrecta")
            Exit Sub
        End If

        ' The posting date is passed as text through CStr, so its format follows the current
        ' culture. A zero in the second element of the result means success, and the first element
        ' holds the number of entries created.
        MovtosXSerie = SP_Genera_PolizaxMovto(dtDetallePoliza, Glb_Id_Empresa.Trim, txtSeriePoliza.Text.Trim, CStr(dpFechaPoliza.Value), "", "FACTURASDET", 1)
        If MovtosXSerie(1) = 0 Then
            MsgBox("Se Generaron " & MovtosXSerie(0) & "  Polizas en Captura Correctamente", vbInformation, "Generacion de Polizas")
            Cursor = Cursors.Default
            ' After a successful run the table is emptied and the button disabled, so the same set
            ' cannot be posted twice without a refresh.
            Cmd_GrabarPoliza.Enabled = False
            dtDetallePoliza.Rows.Clear()
            Grid.DataSource = dtDetallePoliza
        Else
            MsgBox("La Poliza no pudo registrarse Correctamente, verifique informacion e intente nuevamente ", vbInformation, "Generacion de Polizas")
        End If

    End Sub

    Private Sub Grid_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles Grid.CellPainting

        ' Row styles are assigned on every paint of every cell; the cell styles set below take
        ' precedence over the row colour.
        If e.RowIndex >= 0 Then
            ' cuando se indiquen totales los converto a amarillo
            If Grid.Rows(e.RowIndex).Cells("ColMovimiento").Value.ToString.Trim.ToUpper = "TOTALES" Then
                Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Yellow
            ElseIf Not IsDBNull(CType(Grid.Rows(e.RowIndex).DataBoundItem, DataRowView).Item("Debe")) AndAlso CType(Grid.Rows(e.RowIndex).DataBoundItem, DataRowView).Item("Debe") > 0 Then
                Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Khaki
            Else
                Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            End If

            ' Cuando aun no se genere la poliza los tengo que marcar la cuenta y nombre de cuenta
            If Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.Length <= 0 Or Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.ToUpper = "NO EXISTE" Then
                Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = Color.LightSalmon
            Else
                Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = Color.LightYellow
            End If

            ' A filled Poliza cell is green and an empty one is salmon.
            If Grid.Rows(e.RowIndex).Cells("ColPoliza").Value.ToString.Trim.Length > 0 Then
                Grid.Rows(e.RowIndex).Cells("ColPoliza").Style.BackColor = Color.LawnGreen
            Else
                Grid.Rows(e.RowIndex).Cells("ColPoliza").Style.BackColor = Color.LightSalmon
            End If
            ' The Debe and Haber cells always keep their fixed colours, whatever the row colour.
            Grid.Rows(e.RowIndex).Cells("ColDebe").Style.BackColor = Color.LightGreen
            Grid.Rows(e.RowIndex).Cells("ColHaber").Style.BackColor = Color.LightSalmon
        End If
    End Sub

    Private Sub DpFechaFin_LostFocus(sender As Object, e As EventArgs) Handles DpFechaFin.LostFocus
        ' Keeps the posting date equal to the end of the query range whenever the end-date picker
        ' loses focus.
        dpFechaPoliza.Value = DpFechaFin.Value
    End Sub
End Class
