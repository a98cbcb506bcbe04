' Shows a preview of the accounting entries for product returns and posts them as accounting
' vouchers. The form loads its branches, the voucher series and the current month's date range.
' RellenaGrid then fills dtDetallePoliza from a stored procedure, appends a TOTALES row and binds
' the table to Grid. The post button is enabled only when debit and credit totals match.
' Cmd_Poliza_Click sends the same table to the posting procedure, so a refresh must come before
' posting. Grid_CellPainting colours rows and cells from the bound values.
Imports System.Data.SqlClient
Public Class FrmPolizasDevPro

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
    ''' Debit and credit totals shared by RellenaGrid, which overwrites them, and Total_Poliza,
    ''' which adds to them.
    ''' </summary>
    Dim TotDebe As Decimal
    Dim TotHaber As Decimal
    Dim FechaSerieIni As Date
    Dim FechaSerieFin As Date
    Dim FolioAutomatico As String
    Dim SerieAutomatica As Boolean
    ''' <summary>
    ''' Holds the preview lines. RellenaGrid fills it, Grid displays it, and the post button sends
    ''' it to the posting procedure.
    ''' </summary>
    Dim dtDetallePoliza As New DataTable("DetallePoliza")
    Dim PolizaOk As Boolean
    Dim PolizaHecha As Boolean

    Private Sub FormateaGrid()

        On Error GoTo L0

        Grid.Columns("ColMovimiento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColOrden").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColGastos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColAgrupar").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' This second assignment to ColOrden replaces the centred alignment set above, so the
        ' column ends up left aligned.
        Grid.Columns("ColOrden").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft 'Centro de Costos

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


    Private Sub FrmPolizasAlmacen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormateaGrid()

        ' Fills the branch combo from the shared connection module, filtered by the global branch
        ' type used for accounting.
        Conexiones.pubRellenarCboSucursales(Cbo_id_Sucursal, False, NetVariables.Glb_TipoSucursales_Contabilidad)

        ' The voucher series is looked up for the ALMACEN / DEVPRO pair and trimmed, and
        ' Cmd_Poliza_Click later passes it to the posting procedure.
        Me.txtSeriePoliza.Text = Trim(Conexiones.pubTraerSeriePoliza("ALMACEN", "DEVPRO"))

        ' The columns must exist before RellenaGrid adds rows by column name, which is why the
        ' table is built at load time.
        CrearDtDetallePoliza()

        Cmd_GrabarPoliza.Enabled = False

        ' The default range covers the whole current month. DaysInMonth supplies the last day, so
        ' a leap-year February ends on the 29th.
        DpFechaIni.Value = New Date(Now.Year, Now.Month, 1)
        DpFechaFin.Value = New Date(Now.Year, Now.Month, Date.DaysInMonth(Now.Year, Now.Month))


    End Sub

    ''' <summary>
    ''' Defines the preview table's columns. The column order matters because RellenaGrid adds the
    ''' TOTALES row positionally, and it must match this order.
    ''' </summary>
    Sub CrearDtDetallePoliza()

        'Movimiento, Poliza, Empresa, Sucursal, Fecha, Tipo, Folio, Cuenta, NombreCta, Debe, Haber, Articulo, Gastos, Costo, Cantidad, 
        'Descripcion, Agrupar, Orden, Concepto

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
        ' The shared cancel flag is True only while the pointer is over the exit button and is
        ' cleared when it leaves.
        NetVariables.BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.MouseHover
        NetVariables.BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.MouseLeave
        NetVariables.BtnCancelar = False
    End Sub


    Private Sub RellenaGrid()

        On Error GoTo L0

        '--- Variables para saber los registros
        Dim i As Integer
        Dim Rs As SqlDataReader
        Dim Filas As DataRow
        Dim GlbId_Sucursal As String

        If Cbo_id_Sucursal.Text.Trim.Trim.ToUpper = "TODAS" Or Cbo_id_Sucursal.Text.Trim.Trim.ToUpper = "TODOS" Then
            GlbId_Sucursal = ""
        Else
            GlbId_Sucursal = Cbo_id_Sucursal.Text.Trim
        End If

        ' The start date is pinned to midnight and the end date to 23:59:59, so both boundary days
        ' are included whole.
        Dim f_fecha_ini As String = Format(DpFechaIni.Value, "yyyy/MM/dd") & " 00:00:00'"
        Dim f_fecha_fin As String = Format(DpFechaFin.Value, "yyyy/MM/dd") & " 23:59:59'"

        Rs = Conexiones.SP_GeneraPre_PolizaDevPro(NetVariables.Glb_Id_Empresa.Trim, GlbId_Sucursal.Trim, f_fecha_ini, f_fecha_fin)

        ' Clearing first also removes the TOTALES row from a previous refresh, so repeated
        ' refreshes do not pile up lines.
        dtDetallePoliza.Rows.Clear()

        While Rs.Read

            Filas = dtDetallePoliza.NewRow

            Filas("Movimiento") = Rs("Movimiento").ToString
            Filas("Poliza") = Rs("Poliza").ToString
            Filas("Empresa") = Rs("Empresa").ToString
            Filas("Sucursal") = Rs("Sucursal").ToString
            Filas("Fecha") = Rs("Fecha")
            Filas("Tipo") = Rs("Tipo").ToString
            Filas("Folio") = Rs("Folio")
            Filas("Cuenta") = Rs("Cuenta").ToString
            Filas("NombreCta") = Rs("NombreCta").ToString
            Filas("Debe") = Rs("Debe")
            Filas("Haber") = Rs("Haber")
            Filas("Articulo") = Rs("Articulo").ToString
            Filas("Gastos") = Rs("Gastos")
            Filas("Costo") = Rs("Costo")
            Filas("Cantidad") = Rs("Cantidad")
            Filas("Descripcion") = Rs("Descripcion").ToString
            Filas("Agrupar") = Rs("Agrupar").ToString
            Filas("Orden") = Rs("Orden").ToString
            Filas("Concepto") = Rs("Concepto").ToString

            dtDetallePoliza.Rows.Add(Filas)

            i = i + 1

            ' Maximum is raised before Value is set, so Value never exceeds it. After 3 rows
            ' Maximum is 4 and Value is 3.
            Barra.Maximum = i + 1
            Barra.Value = i

        End While

        Rs.Close()

        'Poliza Ok
        PolizaOk = True
        PolizaHecha = True

        Barra.Value = 0

        If dtDetallePoliza.Rows.Count > 0 Then

            ' The sums are taken before the TOTALES row is appended, so the totals row is not
            ' counted in its own figures.
            TotDebe = dtDetallePoliza.Compute("sum(Debe)", "")
            TotHaber = dtDetallePoliza.Compute("sum(Haber)", "")

        Else

            TotDebe = 0
            TotHaber = 0

        End If

        Txt_Folio.Text = ""

        ' Appends the display totals row positionally. It has fewer values than the table has
        ' columns, so the trailing columns are left empty.
        dtDetallePoliza.Rows.Add("TOTALES", "", "", "", Nothing, "", Nothing, "", "", FormatNumber(TotDebe, 2), FormatNumber(TotHaber, 2), "", Nothing, Nothing, Nothing, "", "")

        Grid.DataSource = dtDetallePoliza

        Txt_TotDebe.Text = FormatNumber(TotDebe, 2)
        Txt_TotHaber.Text = FormatNumber(TotHaber, 2)

        Barra.Value = Barra.Maximum

        Me.Text = " ( " & i & " ) Asientos Contables "

        Cursor = Cursors.Default

        ' Posting is allowed only with at least one line and balanced totals. For example, 150.00
        ' against 150.00 enables the button, while 150.00 against 149.99 disables it.
        If i >= 1 And TotDebe = TotHaber And PolizaOk = True And PolizaHecha = True Then
            Cmd_GrabarPoliza.Enabled = True
            Cmd_GrabarPoliza.Focus()
        Else
            Cmd_GrabarPoliza.Enabled = False
        End If

        Exit Sub

L0:
        ' On error the post button is disabled, since the lines may be incomplete.
        Cursor = Cursors.Default
        Cmd_GrabarPoliza.Enabled = False
        ' The reader is closed only if it was opened and is still open, so an error before or
        ' after the query does not fail again here.
        If Rs IsNot Nothing AndAlso Not Rs.IsClosed Then Rs.Close()

        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( RellenaGrid )")
    End Sub


    ''' <summary>
    ''' Adds a line straight to the grid's columns. It depends on the Cuenta field, and on the
    ''' credit side the Clave field, being set beforehand.
    ''' </summary>
    Private Sub AgregaFila(ByRef DataGrid As DataGridView, ByRef Rs As SqlDataReader, ByVal Tipo As String, ByRef NomCuenta As String, ByRef Orden As Integer)

        ' A credit line puts Costo in the credit position with 0 as the debit and uses Clave as
        ' the cost centre. Any other type puts Costo in the debit position, 0 as the credit, and
        ' uses the row's CentroCosto.
        If Trim(UCase(Tipo)) = "HABER" Then

            '--- AGREGA LA CUENTA
            DataGrid.Rows.Add(Trim(Rs("Movimiento")),
                              Trim(Rs("Poliza")),
                              Trim(Rs("Id_Empresa")),
                              Trim(Rs("Id_Sucursal")),
                              Format(Rs("Fecha"), "dd/MM/yyyy"),
                              Trim(Rs("Tipo") & " " & Format(Rs("folio"), "000000")),
                              Cuenta,
                              Trim(NomCuenta),
                              Trim(Clave),
                              "0",
                              FormatNumber(Rs("Costo"), 2),
                              Trim(Rs("Articulo")),
                              FormatNumber(Rs("CostoNeto"), 2),
                              FormatNumber(Rs("Cantidad"), 2),
                              Trim(Rs("Nombre")),
                              Trim(Orden))

        Else

            DataGrid.Rows.Add(Trim(Rs("Movimiento")),
                              Trim(Rs("Poliza")),
                              Trim(Rs("Id_Empresa")),
                              Trim(Rs("id_sucursal")),
                              Format(Rs("Fecha"), "dd/MM/yyyy"),
                              Trim(Rs("Tipo") & " " & Format(Rs("folio"), "000000")),
                              Cuenta,
                              Conexiones.TraeNomCuentaCtb(NetVariables.Glb_Id_Empresa, Cuenta),
                              Trim(Rs("CentroCosto")),
                              FormatNumber(Rs("Costo"), 2),
                              "0", "",
                              FormatNumber(Rs("CostoNeto"), 2),
                              FormatNumber(Rs("Cantidad"), 2),
                              Trim(Rs("Nombre")),
                              Trim(OrdenCcosto))

        End If

    End Sub


    '--- Inserta el total del debe y el total del haber
    Private Function Total_Poliza(ByVal Poliza As String, ByVal Debe As Decimal, ByVal Haber As Decimal, ByVal Renglon As Integer) As Boolean

        On Error GoTo L0

        Total_Poliza = False

        ' The totals are running sums across calls, so each call adds to what earlier calls left
        ' in these fields.
        TotDebe = TotDebe + Debe
        TotHaber = TotHaber + Haber

        Dim Estatus As String

        ' Any difference marks the header as DESCUADRE. Equal totals mark it AGREGAR.
        If TotDebe <> TotHaber Then
            Estatus = "DESCUADRE"
        Else
            Estatus = "AGREGAR"
        End If

        Dim Sql_Upd_PtCaptura2 As String = ""

        Sql_Upd_PtCaptura2 = Sql_Upd_PtCaptura2 & " Estatus   = '" & Estatus & "', "
        Sql_Upd_PtCaptura2 = Sql_Upd_PtCaptura2 & " Renglones = '" & Renglon & "', "

        Sql_Upd_PtCaptura2 = Sql_Upd_PtCaptura2 & " Debe      = '" & FormatNumber(TotDebe, 2) & "', "
        Sql_Upd_PtCaptura2 = Sql_Upd_PtCaptura2 & " Haber     = '" & FormatNumber(TotHaber, 2) & "',"
        ' Cifra is debit plus credit. Debits of 100 and credits of 100 give AGREGAR and a Cifra of
        ' 200.00.
        Sql_Upd_PtCaptura2 = Sql_Upd_PtCaptura2 & " Cifra     = '" & FormatNumber(TotDebe + TotHaber, 2) & "'"

        Dim Tran_Updatecaratula As SqlTransaction

        Tran_Updatecaratula = Conexiones.Glb_cnnServer.BeginTransaction

        ' The update is rolled back if it reports no affected rows. Quotes in the voucher key are
        ' doubled before being placed in the WHERE clause.
        If Conexiones.Modifica_TablaOFI("polizascaptura", Sql_Upd_PtCaptura2, "poliza = '" & Replace(Poliza, "'", "''") & "'", Tran_Updatecaratula, False) <= 0 Then

            MsgBox("Error al modificar totales en tabla de Polizas en Captura ", MsgBoxStyle.Critical, "Poliza " & Poliza)
            Tran_Updatecaratula.Rollback()

            Exit Function

        End If

        Tran_Updatecaratula.Commit()

        Return True

' On an error the function keeps the False assigned at its start.
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error al actualizar la caratula de la poliza")

    End Function

    '--- Verifica si es afectable en base al Catalogo de cuentas
    Private Function ValidaCuenta(ByVal Id_Empresa As String, ByVal Cuenta As String)

        On Error GoTo L0

        Dim Sql As String

        Sql = "Select Afectable, Baja From CuentasCtb                   "
        Sql = Sql & " Where Id_Empresa = @Id_Empresa     "
        Sql = Sql & " And Id_cuentactb = @Id_cuentactb         "

        Dim Cmd As New SqlCommand(Sql, Conexiones.Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Id_Empresa))
        Cmd.Parameters.AddWithValue("@Id_cuentactb", Trim(Cuenta))
        Dim Rs As SqlDataReader

        Rs = Cmd.ExecuteReader

        ' A missing account returns False straight away, closing the reader before leaving.
        If Rs.HasRows = False Then

            Rs.Close()
            Rs = Nothing

            Return False 'Cuenta no dada de ALta en el catalogo de Cuentas

        End If

        Rs.Read()

        ValidaCuenta = True

        If Trim(UCase(Rs!Afectable)) = "NO" Then
            ValidaCuenta = False
        End If

        ' Any Baja value other than NO, including empty, counts as a deactivated account.
        If Trim(UCase(Rs!BAJA)) <> "NO" Then
            ValidaCuenta = False
        End If

        Rs.Close()
        Rs = Nothing

        Return ValidaCuenta

L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( ValidaCuenta )")

    End Function


    ''' <summary>
    ''' Refills the branch combo, selects the global branch, and then gives priority to the branch
    ''' typed in Txt_Id_Sucursal when that box is not blank.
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

    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click

        Call RellenaGrid()

    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Close()
    End Sub

    Private Sub frmPolConsumo_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' Errors while resizing are ignored, so shrinking the form never shows a message.
        On Error Resume Next

        ' The tab control takes the form height minus the filter frame and a 40 pixel margin, and
        ' the grid keeps another 40 pixels inside the tab.
        SSTab.Height = Me.Height - FrameConsultas.Height - 40
        Grid.Height = SSTab.Height - 40

    End Sub
    Private Sub Cmd_Poliza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_GrabarPoliza.Click

        ' One of the grid rows is the TOTALES row added by RellenaGrid, so two or fewer rows are
        ' treated as no movements to post.
        If Grid.Rows.Count <= 2 Then
            MsgBox("No Se Encontraron Registros Para Generar La Poliza, Verifica", MsgBoxStyle.Critical, "Sin Registros")
            Exit Sub
        End If

        Dim Res(4) As String

        ' The count uses the table, not the grid, so any line whose account name came back as NO
        ' EXISTE blocks posting.
        If dtDetallePoliza.Compute("count(cuenta)", "NombreCta='NO EXISTE'") > 0 Then
            MsgBox("Imposible generar la Poliza cuando hay cuentas No Existentes, revice su informacion", MsgBoxStyle.Exclamation, "Informacion Incorrecta")
            Exit Sub
        End If

        ' Sends the whole preview table with the company, the series and the posting date. Res(0)
        ' comes back as the number of vouchers and Res(1) as the error indicator.
        Res = Conexiones.SP_Genera_PolizaxMovto(dtDetallePoliza,
                                                NetVariables.Glb_Id_Empresa.Trim,
                                                Me.txtSeriePoliza.Text.Trim,
                                                dpFechaPoliza.Value, "", "MOVTOSINVENTDET", 1)

        ' A Res(1) of zero means success. The table is then cleared and the button disabled, so
        ' the same lines cannot be posted twice without another refresh.
        If CDbl(Res(1)) = 0 Then
            MsgBox("Se Generaron " & Res(0) & "  Polizas en Captura Correctamente", MsgBoxStyle.Information, "Generacion de Polizas")
            Cursor = Cursors.Default
            Cmd_GrabarPoliza.Enabled = False
            dtDetallePoliza.Rows.Clear()
            Grid.DataSource = dtDetallePoliza
        Else
            MsgBox("La Poliza no pudo registrarse Correctamente, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Generacion de Polizas")
        End If

    End Sub

    'Este evento dibuja el Grid
    Private Sub Grid_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles Grid.CellPainting

        ' Header cells have a negative row index and are skipped.
        If e.RowIndex >= 0 Then

            ' The TOTALES row is painted yellow. Other rows are khaki when their bound Debe is
            ' greater than zero and white otherwise.
            If Grid.Rows(e.RowIndex).Cells("ColMovimiento").Value.ToString.Trim.ToUpper = "TOTALES" Then
                Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Yellow
            Else
                ' Reads Debe from the row bound to this grid row, so sorting does not affect it.
                Dim DebeFila As Object = CType(Grid.Rows(e.RowIndex).DataBoundItem, DataRowView)("Debe")
                If Not IsDBNull(DebeFila) AndAlso DebeFila > 0 Then
                    Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Khaki
                Else
                    Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
                End If
            End If

            '--- Pinta para no cuentas existentes
            If Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.Length <= 0 Or Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.ToUpper = "NO EXISTE" Then
                Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = Color.LightSalmon
            Else
                Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = Color.LightYellow
            End If

            '--- Pinta Polizas Afectadas
            If Grid.Rows(e.RowIndex).Cells("ColPoliza").Value.ToString.Trim.Length > 0 Then
                Grid.Rows(e.RowIndex).Cells("ColPoliza").Style.BackColor = Color.LawnGreen
            Else
                Grid.Rows(e.RowIndex).Cells("ColPoliza").Style.BackColor = Color.LightSalmon
            End If

            '--- Pinta Debe y Haber
            Grid.Rows(e.RowIndex).Cells("ColDebe").Style.BackColor = Color.LightGreen
            Grid.Rows(e.RowIndex).Cells("ColHaber").Style.BackColor = Color.LightSalmon

        End If

    End Sub


    Private Sub DpFechaFin_LostFocus(sender As Object, e As EventArgs) Handles DpFechaFin.LostFocus
        ' Leaving the end date copies it into the posting date. The user can still change the
        ' posting date afterwards.
        dpFechaPoliza.Value = DpFechaFin.Value
    End Sub
End Class
