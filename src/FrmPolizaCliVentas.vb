' Builds the detail lines of a sales poliza for the chosen empresa, branch and date range, shows
' them for checking and sends them to be saved. RellenaGrid reads rows from
' SP_GeneraPre_PolizaCliVentas into dtDetallePoliza, sums Debe and Haber into TotDebe and
' TotHaber, appends a TOTALES row and binds the table to Grid. Cmd_Poliza_Click then passes that
' same table, TOTALES row included, to SP_Genera_PolizaxMovto. The load handler must run first
' because it creates the table's columns, and the save button is enabled only by a load whose
' rounded totals match. Grid_CellPainting colours rows and cells from the bound values as the grid
' is drawn.
Imports elraVia.FrmPolizaCliVentas
Imports System.Windows.Forms.DataGridView

Public Class FrmPolizaCliVentas
    ''' <summary>
    ''' Clave, Cuenta and OrdenCcosto are read by AgregaFila as the account, key and order it writes
    ''' into the grid rows it adds.
    ''' </summary>
    Dim Clave As String
    Dim ValClave As String
    Dim Cuenta As String
    Dim Agrupar As String
    Dim AutoNumSuc As String
    Dim CuentaCcosto As String
    Dim DebeHaberCcosto As String
    Dim ValAnt As Boolean
    Dim Sw_Pasa As Boolean
    Dim OrdenCcosto As Integer
    ''' <summary>
    ''' Running totals shared by RellenaGrid, which sets them from the loaded table, and
    ''' Total_Poliza, which adds to them.
    ''' </summary>
    Dim TotDebe As Decimal
    Dim TotHaber As Decimal
    Dim FechaSerieIni As Date
    Dim FechaSerieFin As Date
    Dim FolioAutomatico As String
    Dim SerieAutomatica As Boolean

    Dim dtDetallePoliza As DataTable = New DataTable("DetallePoliza")   ' DataTable del Detalle de la Poliza

    ''' <summary>
    ''' RellenaGrid sets both flags to True just before its check that decides whether
    ''' Cmd_GrabarPoliza is enabled.
    ''' </summary>
    Dim PolizaOk As Boolean     'Usada para guardar DataTable en BD.
    Dim PolizaHecha As Boolean     'Usada para guardar DataTable en BD.

    Private Sub FormateaGrid()
        On Error GoTo Err_FormateaGrid
        ' Every named column must exist in Grid, or the first missing one jumps to the error
        ' handler and skips the styling after it.
        Grid.Columns.Item("ColMovimiento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns.Item("ColOrden").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns.Item("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns.Item("ColHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns.Item("ColGastos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns.Item("ColAgrupar").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' ColOrden is also centred a few lines above; this later setting, MiddleLeft, is the one
        ' that holds.
        Grid.Columns.Item("ColOrden").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid.Columns.Item("ColCuentaCtb").DefaultCellStyle.BackColor = System.Drawing.Color.LightYellow
        Grid.Columns.Item("ColNombreCuentaCtb").DefaultCellStyle.BackColor = System.Drawing.Color.LightYellow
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
Err_FormateaGrid:
        MsgBox(Err.Description, vbCritical, "Error ( FormateaGrid )")
    End Sub

    Private Sub FrmPolizaCliVentas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormateaGrid()
        ' The grid is styled before any data is bound, so the formats apply from the first load.
        Conexiones.pubRellenarCboSucursales(Cbo_id_Sucursal, False, NetVariables.Glb_TipoSucursales_Contabilidad)
        ' Must run only once per form, since adding a column name that already exists throws.
        CrearDtDetallePoliza()      'Crear Estrucura del DataTable
        ' Save stays off until RellenaGrid finds at least one line and equal rounded totals.
        Cmd_GrabarPoliza.Enabled = False
        ' These dates are built from their parts, so they do not depend on the current culture.
        ' In a 30-day month the range is day 01 to day 30.
        DpFechaIni.Value = New Date(Now.Year, Now.Month, 1)
        DpFechaFin.Value = New Date(Now.Year, Now.Month, DateTime.DaysInMonth(Now.Year, Now.Month))
    End Sub

    Sub CrearDtDetallePoliza()      'Crear Estrucura del DataTable
        ' Column order matters: the TOTALES row in RellenaGrid is added by position, so its tenth
        ' and eleventh values land in Debe and Haber.
        dtDetallePoliza.Columns.Add("Movimiento", GetType(String))
        dtDetallePoliza.Columns.Add("Poliza", GetType(String))
        dtDetallePoliza.Columns.Add("Empresa", GetType(String))
        dtDetallePoliza.Columns.Add("Sucursal", GetType(String))
        ' The Date and Decimal columns allow nulls so that NULL values from the stored procedure
        ' can be kept.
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
    ''' BtnCancelar is True only while the pointer is over the exit button; MouseLeave sets it back
    ''' to False.
    ''' </summary>
    Private Sub CmdSalir_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.MouseEnter
        NetVariables.BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.MouseHover
        NetVariables.BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.MouseLeave
        NetVariables.BtnCancelar = False
    End Sub

    Private Sub RellenaGrid()
        On Error GoTo Err_RellenaGrid

        Dim Rs As SqlClient.SqlDataReader
        Dim rowDetP As DataRow      'DataTable del Detalle de la Poliza

        Dim i As Integer

        Dim Id_Sucursal As String

        If (Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODAS" And Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODOS") Then
            Id_Sucursal = Cbo_id_Sucursal.Text.Trim()
        Else
            Id_Sucursal = ""
        End If

        ' The range runs from 00:00:00 on DpFechaIni's day to 23:59:59 on DpFechaFin's day, so the
        ' whole last day is included.
        Rs = Conexiones.SP_GeneraPre_PolizaCliVentas(NetVariables.Glb_Id_Empresa.Trim, Id_Sucursal.Trim, Format(DpFechaIni.Value, "yyyy/MM/dd") & " 00:00:00'", Format(DpFechaFin.Value, "yyyy/MM/dd") & " 23:59:59'")

        ' Clearing first makes a refresh replace the earlier lines and the earlier TOTALES row.
        dtDetallePoliza.Rows.Clear()

        While Rs.Read()
            rowDetP = dtDetallePoliza.NewRow()

            ' Text values go in as text. Numeric values go in as read, so a NULL stays a null in
            ' the Decimal columns. A value that does not convert raises an error that ends in
            ' Err_RellenaGrid.
            rowDetP("Movimiento") = Rs("Movimiento").ToString()
            rowDetP("Poliza") = Rs("Poliza").ToString()
            rowDetP("Empresa") = Rs("Empresa").ToString()
            rowDetP("Sucursal") = Rs("Sucursal").ToString()
            rowDetP("Fecha") = Rs("Fecha")
            rowDetP("Tipo") = Rs("Tipo").ToString()
            rowDetP("Folio") = Rs("Folio")
            rowDetP("Cuenta") = Rs("Cuenta").ToString()
            rowDetP("NombreCta") = Rs("NombreCta").ToString()
            rowDetP("Debe") = Rs("Debe")
            rowDetP("Haber") = Rs("Haber")
            rowDetP("Articulo") = Rs("Articulo").ToString()
            rowDetP("Gastos") = Rs("Gastos")
            rowDetP("Costo") = Rs("Costo")
            rowDetP("Cantidad") = Rs("Cantidad")
            rowDetP("Descripcion") = Rs("Descripcion").ToString()
            rowDetP("Agrupar") = Rs("Agrupar").ToString()
            rowDetP("Orden") = Rs("Orden").ToString()
            rowDetP("Concepto") = Rs("Concepto").ToString()

            dtDetallePoliza.Rows.Add(rowDetP)

            ' i counts the data rows only. Maximum is kept one above Value, so setting Value never
            ' goes past the bar's limit.
            i = i + 1
            Barra.Maximum = i + 1
            Barra.Value = i
        End While

        Rs.Close()
        PolizaOk = True         'Usada para guardar DataTable en BD.
        PolizaHecha = True      'Usada para guardar DataTable en BD.
        Barra.Value = 0

        ' An empty table has nothing to sum, so both totals are set to zero instead.
        If dtDetallePoliza.Rows.Count > 0 Then
            TotDebe = dtDetallePoliza.Compute("sum(Debe)", "")
            TotHaber = dtDetallePoliza.Compute("sum(Haber)", "")
        Else
            TotDebe = 0
            TotHaber = 0
        End If

        ' Totals are compared after rounding: 1500.004 and 1500.001 both become 1500.00, so they
        ' count as equal.
        TotDebe = Math.Round(TotDebe, 2)
        TotHaber = Math.Round(TotHaber, 2)

        Txt_Folio.Text = ""

        ' The TOTALES row is added after the sums are taken, so it is not counted in them; Orden
        ' and Concepto are left at their defaults.
        dtDetallePoliza.Rows.Add("TOTALES", "", "", "", Nothing, "", Nothing, "", "", FormatNumber(TotDebe, 2), FormatNumber(TotHaber, 2), "", Nothing, Nothing, Nothing, "", "")

        Grid.DataSource = dtDetallePoliza

        Txt_TotDebe.Text = FormatNumber(TotDebe, 2)
        Txt_TotHaber.Text = FormatNumber(TotHaber, 2)

        Barra.Value = Barra.Maximum

        ' The caption shows i, the number of data lines, without the TOTALES row.
        Me.Text = " ( " & i & " ) Asientos Contables "
        Cursor = Cursors.Default
        ' Enabled only when at least one line was read and the rounded totals match.
        If i >= 1 And TotDebe = TotHaber And PolizaOk = True And PolizaHecha = True Then
            Cmd_GrabarPoliza.Enabled = True
            Cmd_GrabarPoliza.Focus()
        Else
            Cmd_GrabarPoliza.Enabled = False
        End If
        Exit Sub

Err_RellenaGrid:

        ' Rs can be Nothing if the stored procedure call failed, so it is closed only when it
        ' exists and is still open.
        If Not Rs Is Nothing AndAlso Not Rs.IsClosed Then Rs.Close()
        Cmd_GrabarPoliza.Enabled = False
        Cursor = Cursors.Default
        MsgBox(Err.Description, vbCritical, "Error ( RellenaGrid )")
    End Sub

    ''' <summary>
    ''' Adds one line straight to the DataGridView from the current reader row. The folio is padded
    ''' to six digits, so Tipo "F" and folio 42 give "F 000042".
    ''' </summary>
    Private Sub AgregaFila(ByRef DataGrid As DataGridView, ByRef Rs As SqlClient.SqlDataReader,
                           ByVal Tipo As String, ByRef NomCuenta As String, ByRef Orden As Integer)

        ' A HABER line takes its name from NomCuenta and puts Costo in the eleventh value. Any
        ' other Tipo looks the name up for Cuenta and puts Costo in the tenth value, with the
        ' CentroCosto field and OrdenCcosto.
        If Trim(UCase(Tipo)) = "HABER" Then
            DataGrid.Rows.Add(Trim(Rs("Movimiento")), Trim(Rs("Poliza")), Trim(Rs("Id_Empresa")), Trim(Rs("Id_Sucursal")), Format(Rs("Fecha"), "dd/MM/yyyy"),
                              Trim(Rs("Tipo") & " " & Format(Rs("folio"), "000000")),
                              Cuenta,
                              Trim(NomCuenta), Trim(Clave),
                              "0",
                              FormatNumber(Rs("Costo"), 2),
                              Trim(Rs("Articulo")),
                              FormatNumber(Rs("CostoNeto"), 2),
                              FormatNumber(Rs("Cantidad"), 2),
                              Trim(Rs("Nombre")),
                              Trim(Orden))
        Else
            DataGrid.Rows.Add(Trim(Rs("Movimiento")), Trim(Rs("Poliza")), Trim(Rs("Id_Empresa")), Trim(Rs("id_sucursal")), Format(Rs("Fecha"), "dd/MM/yyyy"),
                              Trim(Rs("Tipo") & " " & Format(Rs("folio"), "000000")),
                              Cuenta,
                              Conexiones.TraeNomCuentaCtb(NetVariables.Glb_Id_Empresa, Cuenta),
                              Trim(Rs("CentroCosto")),
                              FormatNumber(Rs("Costo"), 2),
                              "0",
                              "",
                              FormatNumber(Rs("CostoNeto"), 2),
                              FormatNumber(Rs("Cantidad"), 2),
                              Trim(Rs("Nombre")),
                              Trim(OrdenCcosto))
        End If

    End Sub

    ''' <summary>
    ''' Adds Debe and Haber to the class totals and writes the new totals back to the polizascaptura
    ''' record for Poliza. For example, TotDebe 500 plus Debe 200 gives 700; with TotHaber 700 the
    ''' status is AGREGAR and Cifra is 1,400.00.
    ''' </summary>
    Private Function Total_Poliza(ByVal Poliza As String, ByVal Debe As Decimal, ByVal Haber As Decimal, ByVal Renglon As Integer) As Boolean
        On Error GoTo Err_Total_Poliza

        Dim Sql As String
        Dim Trans As SqlClient.SqlTransaction
        Dim Estatus As String
        ' Returns True only when the update changed at least one row and was committed.
        Total_Poliza = False

        TotDebe = TotDebe + Debe
        TotHaber = TotHaber + Haber
        If TotDebe <> TotHaber Then
            Estatus = "DESCUADRE"
        Else
            Estatus = "AGREGAR"
        End If

        Sql = ""
        Sql = Sql + " Estatus   = '" + Estatus + "', "
        Sql = Sql + " Renglones = '" & Renglon & "', "
        Sql = Sql + " Debe      = '" + FormatNumber(TotDebe, 2) + "', "
        Sql = Sql + " Haber     = '" + FormatNumber(TotHaber, 2) + "',"
        Sql = Sql + " Cifra     = '" + FormatNumber(TotDebe + TotHaber, 2) + "'"

        Trans = Conexiones.Glb_cnnServer().BeginTransaction

        ' Single quotes in Poliza are doubled so the value stays one literal in the condition; a
        ' result of zero or less rolls back.
        If Conexiones.Modifica_TablaOFI("polizascaptura", Sql, "poliza = '" + Replace(Poliza, "'", "''") + "'", Trans, False) <= 0 Then
            MsgBox("Error al modificar totales en tabla de Polizas en Captura ", MsgBoxStyle.Critical, "Poliza " + Poliza)
            Trans.Rollback()
            Exit Function
        End If

        Trans.Commit()
        Total_Poliza = True
        Exit Function

Err_Total_Poliza:
        ' A committed or rolled back SqlTransaction has no Connection, so the rollback is skipped
        ' in that case.
        If Not Trans Is Nothing AndAlso Not Trans.Connection Is Nothing Then Trans.Rollback()
        MsgBox(Err.Description, vbCritical, "Error al actualizar la caratula de la poliza")
    End Function

    ''' <summary>
    ''' True only when the account exists for the empresa, its Afectable field is not "NO" and its
    ''' Baja field is "NO", compared trimmed and in upper case.
    ''' </summary>
    Private Function ValidaCuenta(ByVal Id_Empresa As String, ByVal Cuenta As String)
        On Error GoTo Err_ValidaCuenta

        ValidaCuenta = False
        Dim Sql As String
        Sql = "Select Afectable, Baja From CuentasCtb                   "
        Sql = Sql + " Where Id_Empresa = @Id_Empresa     "
        Sql = Sql + " And Id_cuentactb = @Id_CuentaCtb         "

        ' The empresa and account are passed as parameters, not joined into the SQL text.
        Dim Command As New SqlClient.SqlCommand(Sql, Conexiones.Glb_cnnServer())
        Command.Parameters.AddWithValue("@Id_Empresa", Trim(Id_Empresa))
        Command.Parameters.AddWithValue("@Id_CuentaCtb", Trim(Cuenta))
        Dim Rs As SqlClient.SqlDataReader

        Rs = Command.ExecuteReader()

        If Rs.HasRows = False Then
            Rs.Close()
            Rs = Nothing
            ValidaCuenta = False
            Exit Function
        Else
            ' Only the first matching row is read.
            Rs.Read()
        End If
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

Err_ValidaCuenta:
        MsgBox(Err.Description, vbCritical, "Error ( ValidaCuenta )")

    End Function

    ''' <summary>
    ''' Refills the branch combo, then selects the global branch, or Txt_Id_Sucursal's branch when
    ''' that box is not blank. Nothing is selected when the combo comes back empty.
    ''' </summary>
    Private Sub Cbo_Id_Empresa_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        Conexiones.pubRellenarCboSucursales(Cbo_id_Sucursal, False, NetVariables.Glb_TipoSucursales_Contabilidad)


        If Cbo_id_Sucursal.Items.Count >= 1 Then
            Cbo_id_Sucursal.Text = Trim(NetVariables.Glb_Id_Sucursal)
            If Trim(Txt_Id_Sucursal.Text) <> "" Then
                Cbo_id_Sucursal.Text = Trim(Txt_Id_Sucursal.Text)
            End If
        End If


    End Sub

    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Close()
    End Sub

    Private Sub frmPolConsumo_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Errors are ignored, so a height that cannot be applied leaves that control unchanged.
        ' For example, a form height of 600 with a frame of 120 gives a tab height of 440 and a
        ' grid height of 400.
        On Error Resume Next
        SSTab.Height = Me.Height - FrameConsultas.Height - 40
        Grid.Height = SSTab.Height - 40

    End Sub

    Private Sub Cmd_Poliza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_GrabarPoliza.Click
        ' The count includes the TOTALES row that RellenaGrid appends.
        If Grid.Rows.Count > 2 Then

            Dim ArrResultado(4) As String

            ' Saving is refused if any line's account name is 'NO EXISTE'.
            If dtDetallePoliza.Compute("count(cuenta)", "NombreCta='NO EXISTE'") > 0 Then
                MsgBox("Imposible generar la Poliza cuando hay cuentas No Existentes, revice su informacion", MsgBoxStyle.Exclamation,
                    "Informacion Incorrecta")
                Exit Sub
            End If

            ' Success is a 0 in ArrResultado(1), and ArrResultado(0) holds the number of polizas
            ' generated.
            ArrResultado = Conexiones.SP_Genera_PolizaxMovto(dtDetallePoliza, NetVariables.Glb_Id_Empresa.Trim, txtSeriePoliza.Text.Trim, CStr(dpFechaPoliza.Value), "", "FACTURASDET", 1)

            If ArrResultado(1) = 0 Then
                MsgBox("Se Generaron " & ArrResultado(0) & "  Polizas en Captura Correctamente", MsgBoxStyle.Information, "Generacion de Polizas")
                Cursor = Cursors.Default
                Cmd_GrabarPoliza.Enabled = False

                ' After a successful save the lines are cleared and the save button turned off, so
                ' the same load cannot be sent twice without refreshing.
                dtDetallePoliza.Rows.Clear()
                Grid.DataSource = dtDetallePoliza
            Else
                MsgBox("La Poliza no pudo registrarse Correctamente, verifique informacion e intente nuevamente ", MsgBoxStyle.Information,
                                "Generacion de Polizas")
            End If
        Else
            MsgBox("No Se Encontraron Registros Para Generar La Poliza, Verifica", MsgBoxStyle.Critical, "Sin Registros")
        End If
    End Sub

    Private Sub Grid_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles Grid.CellPainting
        ' Runs for each cell being painted; a RowIndex of -1 is the header row and is skipped.
        If e.RowIndex >= 0 Then
            ' The TOTALES row is coloured yellow before any other check, so its Debe value is
            ' never read from the bound row.
            If Grid.Rows(e.RowIndex).Cells("ColMovimiento").Value.ToString().Trim().ToUpper() = "TOTALES" Then
                Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = System.Drawing.Color.Yellow
            Else
                ' Debe is read from the row bound to this grid row, so sorting does not affect it.
                Dim DebeFila As Object = CType(Grid.Rows(e.RowIndex).DataBoundItem, DataRowView)("Debe")
                If Not IsDBNull(DebeFila) AndAlso DebeFila > 0 Then
                    Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = System.Drawing.Color.Khaki
                Else
                    Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = System.Drawing.Color.White
                End If
            End If

            ' A DBNull value gives an empty string here, so the TOTALES row, whose name is empty,
            ' is also marked salmon.
            If Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString().Trim().Length <= 0 Or _
          Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString().Trim().ToUpper() = "NO EXISTE" Then

                Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = System.Drawing.Color.LightSalmon
            Else
                Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = System.Drawing.Color.LightYellow
            End If

            If Grid.Rows(e.RowIndex).Cells("ColPoliza").Value.ToString().Trim().Length > 0 Then
                Grid.Rows(e.RowIndex).Cells("ColPoliza").Style.BackColor = System.Drawing.Color.LawnGreen
            Else
                Grid.Rows(e.RowIndex).Cells("ColPoliza").Style.BackColor = System.Drawing.Color.LightSalmon
            End If
            Grid.Rows(e.RowIndex).Cells("ColDebe").Style.BackColor = System.Drawing.Color.LightGreen
            Grid.Rows(e.RowIndex).Cells("ColHaber").Style.BackColor = System.Drawing.Color.LightSalmon
        End If
    End Sub

    Private Sub DpFechaFin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DpFechaFin.LostFocus
        ' Each time the end date loses focus, the poliza date becomes that end date; a range
        ' ending on 31 January dates the poliza 31 January.
        dpFechaPoliza.Value = DpFechaFin.Value
    End Sub
End Class
