' Builds a preview of accounting entries for warehouse movements over a date range and branch,
' shows it in a grid, and posts it as policies. On load, the grid is styled, the branch list is
' filled, the in-memory table's columns are created, the policy series is read and the range is
' set to the current month. Refresh runs RellenaGrid, which picks a stored procedure by series,
' copies its rows into dtDetallePoliza and appends a TOTALES row. It enables the post button only
' when debits equal credits. Posting hands that same table to SP_Genera_PolizaxMovto, then clears
' it.
Imports System.Data.SqlClient
Public Class FrmPolizasAlmTraspasos

    'Variables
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
    Dim TotDebe As Decimal
    Dim TotHaber As Decimal
    Dim FechaSerieIni As Date
    Dim FechaSerieFin As Date
    Dim FolioAutomatico As String
    Dim SerieAutomatica As Boolean

    ''' <summary>
    ''' Shared preview table: filled by RellenaGrid, bound to Grid, read by Grid_CellPainting and
    ''' passed whole, including its TOTALES row, to the posting routine.
    ''' </summary>
    Dim dtDetallePoliza As New DataTable("DetallePoliza")

    ''' <summary>
    ''' Both flags are set True only after RellenaGrid has read every row, and both are required
    ''' before the post button is enabled.
    ''' </summary>
    Dim PolizaOk As Boolean
    Dim PolizaHecha As Boolean

    ''' <summary>
    ''' Looks up every column by its designer name; if any name is missing, control jumps to L0,
    ''' shows the message and skips the remaining styling lines.
    ''' </summary>
    Private Sub FormateaGrid()
        On Error GoTo L0

        Grid.Columns("ColMovimiento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColOrden").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColGastos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColAgrupar").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' This second assignment to ColOrden replaces the centered alignment set above, so the
        ' column ends up left-aligned.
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
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( FormateaGrid )")
    End Sub

    Private Sub FrmPolizasAlmacen_Load(sender As Object, e As EventArgs) Handles Me.Load

        FormateaGrid()
        pubRellenarCboSucursales(Cbo_id_Sucursal, False, Glb_TipoSucursales_Contabilidad)

        ' Must run exactly once and before any RellenaGrid call; adding a column whose name
        ' already exists throws, and RellenaGrid writes to these columns by name.
        CrearDtDetallePoliza()
        ' The series read here decides which stored procedure RellenaGrid calls ("DAF" or "DAT").
        txtSeriePoliza.Text = Trim(pubTraerSeriePoliza("ALMACEN", "TRASPASOS"))
        ' Stays disabled until a balanced preview has been loaded.
        Cmd_GrabarPoliza.Enabled = False

        ' These dates are built from their parts, so they do not depend on the current culture. In
        ' June the range runs from day 1 to day 30.
        DpFechaIni.Value = New Date(Now.Year, Now.Month, 1)
        DpFechaFin.Value = New Date(Now.Year, Now.Month, Date.DaysInMonth(Now.Year, Now.Month))
    End Sub

 

    ''' <summary>
    ''' Column order matters: the TOTALES row in RellenaGrid is added by position. The Fecha and
    ''' numeric columns allow DBNull so reader nulls and the Nothing values of that row can be
    ''' stored.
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

    Private Sub CmdSalir_MouseEnter(sender As Object, e As EventArgs) Handles cmdSalir.MouseEnter
        ' The flag is True while the pointer is over the exit button (enter or hover) and goes
        ' back to False when the pointer leaves.
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseHover(sender As Object, e As EventArgs) Handles cmdSalir.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseLeave(sender As Object, e As EventArgs) Handles cmdSalir.MouseLeave
        BtnCancelar = False
    End Sub

    ''' <summary>
    ''' Picks a stored procedure from the series, loads every returned row into dtDetallePoliza,
    ''' adds a TOTALES row, binds the grid and enables posting only for a non-empty, balanced
    ''' result. Any error closes the reader, disables posting and shows the message.
    ''' </summary>
    Private Sub RellenaGrid()
        On Error GoTo L0

        Dim Drd_Datos As SqlDataReader
        Dim I As Integer
        Dim DRow As DataRow
        Dim Clave As String

        If Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODAS" And Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODOS" Then
            Clave = Cbo_id_Sucursal.Text.Trim
        Else
            Clave = ""
        End If

        ' Only "DAF" and "DAT" assign a reader. With any other series Drd_Datos stays Nothing, the
        ' Read below fails, and the L0 handler reports the error and keeps posting disabled.
        If txtSeriePoliza.Text.Trim.ToUpper = "DAF" Then
            ' The start is sent as midnight and the end as 23:59:59, so the whole last day of the
            ' range is included.
            Drd_Datos = SP_GeneraPre_PolizaConsumos(Glb_Id_Empresa.Trim, Clave.Trim, Format(DpFechaIni.Value, "yyyy/MM/dd") & " 00:00:00'", Format(DpFechaFin.Value, "yyyy/MM/dd") & " 23:59:59'")
        ElseIf txtSeriePoliza.Text.Trim.ToUpper = "DAT" Then
            Drd_Datos = SP_GeneraPre_PolizaTransferencias(Glb_Id_Empresa.Trim, Clave.Trim, Format(DpFechaIni.Value, "yyyy/MM/dd") & " 00:00:00'", Format(DpFechaFin.Value, "yyyy/MM/dd") & " 23:59:59'")
        End If

        ' Removes the previous preview, including its TOTALES row, before new rows are appended.
        dtDetallePoliza.Rows.Clear()

        While Drd_Datos.Read
            DRow = dtDetallePoliza.NewRow


            ' ToString turns DBNull text columns into empty strings, while the date and numeric
            ' fields are copied as they come, so nulls stay DBNull.
            DRow("Movimiento") = Drd_Datos("Movimiento").ToString
            DRow("Poliza") = Drd_Datos("Poliza").ToString
            DRow("Empresa") = Drd_Datos("Empresa").ToString
            DRow("Sucursal") = Drd_Datos("Sucursal").ToString
            DRow("Fecha") = Drd_Datos("Fecha")
            DRow("Tipo") = Drd_Datos("Tipo").ToString
            DRow("Folio") = Drd_Datos("Folio")
            DRow("Cuenta") = Drd_Datos("Cuenta").ToString
            DRow("NombreCta") = Drd_Datos("NombreCta").ToString
            DRow("Debe") = Drd_Datos("Debe")
            DRow("Haber") = Drd_Datos("Haber")
            DRow("Articulo") = Drd_Datos("Articulo").ToString
            DRow("Gastos") = Drd_Datos("Gastos")
            DRow("Costo") = Drd_Datos("Costo")
            DRow("Cantidad") = Drd_Datos("Cantidad")
            DRow("Descripcion") = Drd_Datos("Descripcion").ToString
            DRow("Agrupar") = Drd_Datos("Agrupar").ToString
            DRow("Orden") = Drd_Datos("Orden").ToString
            DRow("Concepto") = Drd_Datos("Concepto").ToString

            dtDetallePoliza.Rows.Add(DRow)

            I = I + 1

            ' Maximum is kept one above Value so setting Value never goes out of range; after the
            ' third row Maximum is 4 and Value is 3.
            Barra.Maximum = I + 1
            Barra.Value = I
        End While
        Drd_Datos.Close()

        PolizaOk = True
        PolizaHecha = True

        Barra.Value = 0

        ' The sums run before the TOTALES row exists, so they cover data rows only. An empty table
        ' is handled in the Else branch, because Compute on no rows returns DBNull.
        If dtDetallePoliza.Rows.Count > 0 Then
            TotDebe = dtDetallePoliza.Compute("sum(Debe)", "")
            TotHaber = dtDetallePoliza.Compute("sum(Haber)", "")
        Else
            TotDebe = 0
            TotHaber = 0
        End If

        Txt_Folio.Text = ""
        ' Seventeen positional values fill Movimiento through Agrupar in column order, with the
        ' formatted totals in Debe and Haber; Orden and Concepto are left at their defaults.
        dtDetallePoliza.Rows.Add("TOTALES", "", "", "", Nothing, "", Nothing, "", "", FormatNumber(TotDebe, 2), FormatNumber(TotHaber, 2), "", Nothing, Nothing, Nothing, "", "")
        Grid.DataSource = dtDetallePoliza

        Txt_TotDebe.Text = FormatNumber(TotDebe, 2)
        Txt_TotHaber.Text = FormatNumber(TotHaber, 2)

        Barra.Value = Barra.Maximum

        Me.Text = " ( " & I & " ) Asientos Contables "
        Me.Cursor = Cursors.Default

        ' Example: 4 rows with 1500.00 debit and 1500.00 credit enables posting; 1500.00 against
        ' 1499.99 leaves it disabled.
        If I >= 1 And TotDebe = TotHaber And PolizaOk = True And PolizaHecha = True Then
            Cmd_GrabarPoliza.Enabled = True
            Cmd_GrabarPoliza.Focus()
        Else
            Cmd_GrabarPoliza.Enabled = False
        End If
        Exit Sub
L0:
        Me.Cursor = Cursors.Default
        ' Closing the reader frees the shared connection for other commands after a failure
        ' partway through the read.
        If Drd_Datos IsNot Nothing AndAlso Not Drd_Datos.IsClosed Then Drd_Datos.Close()
        Cmd_GrabarPoliza.Enabled = False
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( RellenaGrid )")
    End Sub


    ''' <summary>
    ''' Adds an unbound row to the given grid using the form-level Cuenta, which the caller must set
    ''' first. For "HABER", Costo goes to credit, with the passed name, the form's Clave and Orden.
    ''' Otherwise Costo goes to debit, the name comes from TraeNomCuentaCtb and the row uses
    ''' CentroCosto and OrdenCcosto, ignoring Orden. Folio 42 is shown as "000042".
    ''' </summary>
    Private Sub AgregaFila(ByRef DataGrid As DataGridView, ByRef Rs As SqlDataReader, Tipo As String, ByRef NomCuenta As String, ByRef Orden As Integer)
        If Trim(UCase(Tipo)) = "HABER" Then
            DataGrid.Rows.Add(Trim(Rs("Movimiento")), Trim(Rs("Poliza")), Trim(Rs("Id_Empresa")), Trim(Rs("Id_Sucursal")), Format(Rs("Fecha"), "dd/MM/yyyy"), Trim(Rs("Tipo") & " " & Format(Rs("folio"), "000000")), Cuenta, Trim(NomCuenta), Trim(Clave), "0", FormatNumber(Rs("Costo"), 2), Trim(Rs("Articulo")), FormatNumber(Rs("CostoNeto"), 2), FormatNumber(Rs("Cantidad"), 2), Trim(Rs("Nombre")), Trim(Orden))
        Else
            DataGrid.Rows.Add(Trim(Rs("Movimiento")), Trim(Rs("Poliza")), Trim(Rs("Id_Empresa")), Trim(Rs("id_sucursal")), Format(Rs("Fecha"), "dd/MM/yyyy"), Trim(Rs("Tipo") & " " & Format(Rs("folio"), "000000")), Cuenta, TraeNomCuentaCtb(Glb_Id_Empresa, Cuenta), Trim(Rs("CentroCosto")), FormatNumber(Rs("Costo"), 2), "0", "", FormatNumber(Rs("CostoNeto"), 2), FormatNumber(Rs("Cantidad"), 2), Trim(Rs("Nombre")), Trim(OrdenCcosto))
        End If
    End Sub

    ''' <summary>
    ''' Adds Debe and Haber to the form-level running totals, so successive calls accumulate, then
    ''' writes the totals to the matching polizascaptura row in its own transaction. Returns True
    ''' only when the update changed at least one row and was committed.
    ''' </summary>
    Private Function Total_Poliza(ByVal Poliza As String, ByVal Debe As Decimal, ByVal Haber As Decimal, ByVal Renglon As Integer) As Boolean
        On Error GoTo L0

        Dim Estatus As String
        Dim Strsql As String
        Dim I As Double
        Dim Mysql As String
        Dim TranSQL As SqlTransaction

        Total_Poliza = False

        TotDebe = TotDebe + Debe
        TotHaber = TotHaber + Haber

        ' Example: running totals 100 and 60 give status DESCUADRE and Cifra 160.00; equal totals
        ' give AGREGAR.
        If TotDebe <> TotHaber Then
            Estatus = "DESCUADRE"
        Else
            Estatus = "AGREGAR"
        End If

        Mysql = ""
        Mysql = Mysql & " Estatus   = '" & Estatus & "', "
        Mysql = Mysql & " Renglones = '" & Renglon & "', "
        Mysql = Mysql & " Debe      = '" & FormatNumber(TotDebe, 2) & "', "
        Mysql = Mysql & " Haber     = '" & FormatNumber(TotHaber, 2) & "',"
        Mysql = Mysql & " Cifra     = '" & FormatNumber(TotDebe + TotHaber, 2) & "'"

        TranSQL = Glb_cnnServer.BeginTransaction

        I = Modifica_TablaOFI("polizascaptura", Mysql, "poliza = '" & Poliza & "'", TranSQL, False)

        ' A count of zero or less means no row had that poliza, so the transaction is rolled back
        ' and the function returns False.
        If I <= 0 Then
            MsgBox("Error al modificar totales en tabla de Polizas en Captura ", MsgBoxStyle.Critical, "Poliza " & Poliza)

            TranSQL.Rollback()
            Exit Function
        Else
            TranSQL.Commit()
            Total_Poliza = True
        End If

        Exit Function
L0:
        If TranSQL IsNot Nothing AndAlso TranSQL.Connection IsNot Nothing Then
            TranSQL.Rollback()
            TranSQL.Dispose()
        End If
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error al actualizar la caratula de la poliza")
    End Function

    ''########################################################################################################

    Private Function ValidaCuenta(ByVal Id_Empresa As String, ByVal Cuenta As String)
        ' Returns False when the account is missing for the company, when Afectable is "NO", or
        ' when Baja is anything other than "NO"; Afectable "SI" with Baja "NO" returns True.
        On Error GoTo L0

        Dim strsql As String
        Dim Drd_Cuenta As SqlDataReader
        Dim Cmd_Cuenta As SqlCommand

        strsql = "Select Afectable, Baja From CuentasCtb                   "
        strsql = strsql & " Where Id_Empresa = @Id_Empresa     "
        strsql = strsql & " And Id_cuentactb = @Id_CuentaCtb         "

        Cmd_Cuenta = New SqlCommand(strsql, Glb_cnnServer)
        Cmd_Cuenta.Parameters.AddWithValue("@Id_Empresa", Trim(Id_Empresa))
        Cmd_Cuenta.Parameters.AddWithValue("@Id_CuentaCtb", Trim(Cuenta))
        Drd_Cuenta = Cmd_Cuenta.ExecuteReader

        If Drd_Cuenta.HasRows = False Then
            Drd_Cuenta.Close()
            Drd_Cuenta = Nothing
            Return False
        End If

        Drd_Cuenta.Read()
        ValidaCuenta = True

        If Trim(UCase(Drd_Cuenta("Afectable"))) = "NO" Then
            ValidaCuenta = False
        End If

        If Trim(UCase(Drd_Cuenta("BAJA"))) <> "NO" Then
            ValidaCuenta = False
        End If

        Drd_Cuenta.Close()
        Drd_Cuenta = Nothing
        Return ValidaCuenta
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( ValidaCuenta )")
    End Function

    ''########################################################################################################


    Private Sub Cbo_Id_Empresa_LostFocus(sender As Object, e As EventArgs)


        ' Reloads the branch list, selects the global branch, then lets a non-empty
        ' Txt_Id_Sucursal override that choice.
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

    Private Sub frmPolConsumo_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' The grid takes the form height minus the filter frame and fixed 40-pixel margins; any
        ' resize error is ignored instead of shown.
        On Error Resume Next

        SSTab.Height = Me.Height - FrameConsultas.Height - 40
        Grid.Height = SSTab.Height - 40
    End Sub

    Private Sub Cmd_Poliza_Click(sender As Object, e As EventArgs) Handles Cmd_GrabarPoliza.Click
        ' The row count includes the appended TOTALES row, so a grid of two rows or fewer is
        ' rejected before anything is posted.
        If Grid.Rows.Count <= 2 Then
            MsgBox("No Se Encontraron Registros Para Generar La Poliza, Verifica", MsgBoxStyle.Critical, "Sin Registros")

            Exit Sub
        End If

        Dim AutoNumPoliza() As String = New String(4) {}

        ' Rows whose account name came back as "NO EXISTE", the same ones painted salmon in the
        ' grid, block posting entirely.
        If dtDetallePoliza.Compute("count(cuenta)", "NombreCta='NO EXISTE'") > 0 Then
            MsgBox("Imposible generar la Poliza cuando hay cuentas No Existentes, revice su informacion", vbExclamation, "Informacion Incorrecta")
            Exit Sub
        End If

        AutoNumPoliza = SP_Genera_PolizaxMovto(dtDetallePoliza, Glb_Id_Empresa.Trim, txtSeriePoliza.Text.Trim, dpFechaPoliza.Value, "" _
                                              , "MOVTOSINVENTDET", 1)

        ' Element 1 equal to zero is taken as success and element 0 is shown as the number of
        ' policies created.
        If AutoNumPoliza(1) = 0 Then
            MsgBox("Se Generaron " & AutoNumPoliza(0) & "  Polizas en Captura Correctamente", MsgBoxStyle.Information, "Generacion de Polizas")
            Me.Cursor = Cursors.Default
            ' Disabling the button and clearing the table keep the same preview from being posted
            ' twice.
            Cmd_GrabarPoliza.Enabled = False
            dtDetallePoliza.Rows.Clear()
            Grid.DataSource = dtDetallePoliza
        Else
            MsgBox("La Poliza no pudo registrarse Correctamente, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Generacion de Polizas")
        End If

    End Sub

    Private Sub Grid_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles Grid.CellPainting

        ' Header cells have a negative row index and get no row styling.
        If e.RowIndex < 0 Then Exit Sub

        ' The TOTALES check comes first, so the totals row is yellow even though its Debe holds a
        ' positive total. Other rows with a positive debit are khaki and the rest are white.
        If Grid.Rows(e.RowIndex).Cells("ColMovimiento").Value.ToString.Trim.ToUpper = "TOTALES" Then
            Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Yellow
        ElseIf Not IsDBNull(CType(Grid.Rows(e.RowIndex).DataBoundItem, DataRowView).Row.Item("Debe")) AndAlso CType(Grid.Rows(e.RowIndex).DataBoundItem, DataRowView).Row.Item("Debe") > 0 Then
            Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Khaki
        Else
            Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
        End If

        ' An empty account name or "NO EXISTE" marks the name cell salmon, flagging the condition
        ' that stops posting.
        If Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.Length <= 0 Or Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.ToUpper = "NO EXISTE" Then
            Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = Color.LightSalmon
        Else
            Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = Color.LightYellow
        End If

        ' The Poliza cell is green when the row already carries a value and salmon when it is
        ' blank.
        If Grid.Rows(e.RowIndex).Cells("ColPoliza").Value.ToString.Trim.Length > 0 Then
            Grid.Rows(e.RowIndex).Cells("ColPoliza").Style.BackColor = Color.LawnGreen
        Else
            Grid.Rows(e.RowIndex).Cells("ColPoliza").Style.BackColor = Color.LightSalmon
        End If

        Grid.Rows(e.RowIndex).Cells("ColDebe").Style.BackColor = Color.LightGreen
        Grid.Rows(e.RowIndex).Cells("ColHaber").Style.BackColor = Color.LightSalmon
    End Sub

    Private Sub DpFechaFin_LostFocus(sender As Object, e As EventArgs) Handles DpFechaFin.LostFocus
        ' The policy date follows the end of the range whenever the end picker loses focus.
        Me.dpFechaPoliza.Value = Me.DpFechaFin.Value
    End Sub
End Class
