' Reads the detail lines for the current company, a chosen branch and a date range from
' SP_GeneraPre_PolizaGarantiasNoRee into an in-memory table, shows them in a grid with a TOTALES
' row, and lets the user send that table to SP_Genera_PolizaxMovto to create policies in capture.
' The load event must build the table's columns before any refresh fills it. Refreshing recomputes
' the shared debit and credit totals and enables saving only when they match. A successful save
' clears the table and disables saving until the next refresh. Total_Poliza and ValidaCuenta are
' helpers that update a policy header's totals and test whether an account can be posted to.
Imports System.Data

Public Class FrmPolizasAlmGarantiasRe
    ''' <summary>
    ''' AgregaFila reads Clave and Cuenta from these fields rather than from parameters, so rows it
    ''' adds carry whatever values were last assigned here.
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
    ''' <summary>
    ''' For non-HABER rows, AgregaFila writes OrdenCcosto into the order column and ignores its own
    ''' Orden argument.
    ''' </summary>
    Dim OrdenCcosto As Integer
    ''' <summary>
    ''' RellenaGrid replaces these totals with fresh sums, while Total_Poliza adds to them, so the
    ''' totals depend on which of the two ran last.
    ''' </summary>
    Dim TotDebe As Decimal
    Dim TotHaber As Decimal
    Dim FechaSerieIni As Date
    Dim FechaSerieFin As Date
    Dim FolioAutomatico As String
    Dim SerieAutomatica As Boolean

    ''' <summary>
    ''' The grid is bound to this table. Its columns are created once at load, its rows are replaced
    ''' on each refresh, and the whole table, totals row included, goes to SP_Genera_PolizaxMovto.
    ''' </summary>
    Dim dtDetallePoliza As New DataTable("DetallePoliza")
    ''' <summary>
    ''' RellenaGrid sets both flags to True once the reader has been fully read, and the save
    ''' button's enable test checks them.
    ''' </summary>
    Dim PolizaOk As Boolean
    Dim PolizaHecha As Boolean

    ''' <summary>
    ''' Sets alignment, colours and fonts on the designer columns by name, so a renamed column
    ''' raises an error that is shown in a message box.
    ''' </summary>
    Private Sub FormateaGrid()
        On Error GoTo L0

        Grid.Columns("ColMovimiento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColOrden").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid.Columns("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColGastos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Grid.Columns("ColAgrupar").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' ColOrden is aligned twice, and this later setting wins, so the column ends up
        ' left-aligned.
        Grid.Columns("ColOrden").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        Grid.Columns("ColCuentaCtb").DefaultCellStyle.BackColor = Color.LightYellow
        Grid.Columns("ColNombreCuentaCtb").DefaultCellStyle.BackColor = Color.LightYellow

        Grid.Columns("ColFecha").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid.Columns("ColCosto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColCantidad").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColArticulo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' The whole grid is set to a regular font first, and then selected columns are switched to
        ' bold at the same size.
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
    Private Sub FrmPolizasAlmGarantiasRe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        FormateaGrid()
        pubRellenarCboSucursales(Me.Cbo_id_Sucursal, False, Glb_TipoSucursales_Contabilidad)
        ' The columns have to exist before RellenaGrid adds rows, because rows are built by column
        ' name.
        CrearDtDetallePoliza()
        ' Saving stays off until a refresh produces a balanced set of lines.
        Cmd_GrabarPoliza.Enabled = False
        ' The date is built from its parts, so it does not depend on the current culture. Together
        ' with the next line, this sets the range to the first and last day of the current month,
        ' for example 01 to 30 in a 30-day month.
        DpFechaIni.Value = New Date(Now.Year, Now.Month, 1)
        DpFechaFin.Value = New Date(Now.Year, Now.Month, System.DateTime.DaysInMonth(Now.Year, Now.Month))
    End Sub
    ''' <summary>
    ''' The column names must match the reader fields that RellenaGrid copies. The date and numeric
    ''' columns allow DBNull, so null values from the reader are stored unchanged. Calling this a
    ''' second time would fail, because the columns already exist.
    ''' </summary>
    Sub CrearDtDetallePoliza()
        dtDetallePoliza.Columns.Add("Movimiento", System.Type.GetType("System.String"))
        dtDetallePoliza.Columns.Add("Poliza", System.Type.GetType("System.String"))
        dtDetallePoliza.Columns.Add("Empresa", System.Type.GetType("System.String"))
        dtDetallePoliza.Columns.Add("Sucursal", System.Type.GetType("System.String"))
        dtDetallePoliza.Columns.Add("Fecha", System.Type.GetType("System.DateTime")).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Tipo", System.Type.GetType("System.String"))
        dtDetallePoliza.Columns.Add("Folio", System.Type.GetType("System.Decimal")).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Cuenta", System.Type.GetType("System.String"))
        dtDetallePoliza.Columns.Add("NombreCta", System.Type.GetType("System.String"))
        dtDetallePoliza.Columns.Add("Debe", System.Type.GetType("System.Decimal")).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Haber", System.Type.GetType("System.Decimal")).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Articulo", System.Type.GetType("System.String"))
        dtDetallePoliza.Columns.Add("Gastos", System.Type.GetType("System.Decimal")).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Costo", System.Type.GetType("System.Decimal")).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Cantidad", System.Type.GetType("System.Decimal")).AllowDBNull = True
        dtDetallePoliza.Columns.Add("Descripcion", System.Type.GetType("System.String"))
        dtDetallePoliza.Columns.Add("Agrupar", System.Type.GetType("System.String"))
        dtDetallePoliza.Columns.Add("Orden", System.Type.GetType("System.String"))
        dtDetallePoliza.Columns.Add("Concepto", System.Type.GetType("System.String"))
    End Sub
    Private Sub Cmd_Reporte_Click()

    End Sub
    Private Sub Cmd_Resumen_Click()
    End Sub
    ''' <summary>
    ''' These three handlers keep the global BtnCancelar True while the pointer is over the exit
    ''' button, so other code can tell that an exit is under way.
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
    ''' <summary>
    ''' Loads the preview lines, totals them, appends a display-only TOTALES row and decides whether
    ''' saving is allowed. On any error it closes the reader, disables saving and shows a message.
    ''' </summary>
    Private Sub RellenaGrid()
        On Error GoTo L0

        Dim Renglon As Integer
        Dim TotParcial As Decimal
        Dim Sn_Error As Boolean
        Dim STsucursal As String
        Dim fila As DataRow


        Dim Rs As SqlClient.SqlDataReader

        Me.Cursor = Cursors.WaitCursor
        Barra.Value = 0

        If Me.Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODAS" And Me.Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODOS" Then
            STsucursal = Me.Cbo_id_Sucursal.Text.Trim
        Else
            STsucursal = ""
        End If

        ' The start date is given a time of 00:00:00 and the end date 23:59:59, so every movement
        ' on the last selected day falls inside the range.
        Rs = SP_GeneraPre_PolizaGarantiasNoRee(Glb_Id_Empresa.Trim, STsucursal.Trim, Format(Me.DpFechaIni.Value, "yyyy/MM/dd") & " 00:00:00'", Format(Me.DpFechaFin.Value, "yyyy/MM/dd") & " 23:59:59'")

        ' Old rows are removed first so that a refresh replaces the preview instead of adding to
        ' it.
        dtDetallePoliza.Rows.Clear()
        Renglon = 0

        While Rs.Read

            fila = dtDetallePoliza.NewRow

            fila("Movimiento") = Rs("Movimiento").ToString
            fila("Poliza") = Rs("Poliza").ToString
            fila("Empresa") = Rs("Empresa").ToString
            fila("Sucursal") = Rs("Sucursal").ToString
            ' Date and numeric fields are assigned without ToString so that null values stay
            ' DBNull in the typed columns.
            fila("Fecha") = Rs("Fecha")
            fila("Tipo") = Rs("Tipo").ToString
            fila("Folio") = Rs("Folio")
            fila("Cuenta") = Rs("Cuenta").ToString
            fila("NombreCta") = Rs("NombreCta").ToString
            fila("Debe") = Rs("Debe")
            fila("Haber") = Rs("Haber")
            fila("Articulo") = Rs("Articulo").ToString
            fila("Gastos") = Rs("Gastos")
            fila("Costo") = Rs("Costo")
            fila("Cantidad") = Rs("Cantidad")
            fila("Descripcion") = Rs("Descripcion").ToString
            fila("Agrupar") = Rs("Agrupar").ToString
            fila("Orden") = Rs("Orden").ToString
            fila("Concepto") = Rs("Concepto").ToString

            Me.dtDetallePoliza.Rows.Add(fila)

            ' The maximum is kept one step ahead of the value. For example, after three rows the
            ' maximum is 4 and the value is 3, so the value never goes past the maximum while the
            ' final count is still unknown.
            Renglon = Renglon + 1
            Barra.Maximum = Renglon + 1
            Barra.Value = Renglon
        End While
        Rs.Close()

        ' These flags are set only on the path that reaches this line, since an error jumps
        ' straight to L0.
        PolizaOk = True
        PolizaHecha = True

        Barra.Value = 0

        ' The sums are only taken when there are rows. With no rows the totals are set directly to
        ' zero instead of converting the result of summing nothing.
        If dtDetallePoliza.Rows.Count > 0 Then
            TotDebe = dtDetallePoliza.Compute("sum(Debe)", "")
            TotHaber = dtDetallePoliza.Compute("sum(Haber)", "")
        Else
            TotDebe = 0
            TotHaber = 0
        End If


        Me.Txt_Folio.Text = ""

        ' The totals row is added after the sums are taken, so its own amounts are not counted.
        ' The formatted strings are stored into the Decimal Debe and Haber columns.
        Me.dtDetallePoliza.Rows.Add("TOTALES", "", "", "", Nothing, "", Nothing, "", "", FormatNumber(TotDebe, 2), FormatNumber(TotHaber, 2), "", Nothing, Nothing, Nothing, "", "")
        Me.Grid.DataSource = Me.dtDetallePoliza

        Txt_TotDebe.Text = FormatNumber(TotDebe, 2)
        Txt_TotHaber.Text = FormatNumber(TotHaber, 2)

        Barra.Value = Barra.Maximum
        ' Renglon counts only the rows read from the reader, so the TOTALES row is not included in
        ' the title.
        Me.Text = " ( " & Renglon & " ) Asientos Contables "

        Me.Cursor = Cursors.Default

        ' Saving is enabled only when at least one line was read and the totals match exactly. For
        ' example, debits of 1,500.00 against credits of 1,500.00 enable it, while 1,500.00
        ' against 1,499.99 leaves it disabled.
        If Renglon >= 1 And TotDebe = TotHaber And PolizaOk = True And PolizaHecha = True Then
            Me.Cmd_GrabarPoliza.Enabled = True
            Me.Cmd_GrabarPoliza.Focus()
        Else
            Me.Cmd_GrabarPoliza.Enabled = False
        End If
        Me.Cursor = Cursors.Default
        Exit Sub
L0:
        If Rs IsNot Nothing AndAlso Not Rs.IsClosed Then Rs.Close()
        Me.Cmd_GrabarPoliza.Enabled = False
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( RellenaGrid )")
    End Sub
    ''' <summary>
    ''' Adds one display row straight to a DataGridView. HABER rows put Clave in the cost column and
    ''' the cost in the credit position, with 0 for the debit. Other rows put the cost centre and
    ''' the cost in the debit position, with 0 for the credit, and look up the account name with
    ''' TraeNomCuentaCtb.
    ''' </summary>
    Private Sub AgregaFila(ByRef DataGrid As DataGridView, ByRef Rs As SqlClient.SqlDataReader, _
                           ByVal Tipo As String, ByRef NomCuenta As String, _
                           ByRef Orden As Integer)
        If Trim(UCase(Tipo)) = "HABER" Then
            DataGrid.Rows.Add(Trim(Rs("Movimiento")), Trim(Rs("Poliza")), Trim(Rs("Id_Empresa")), _
                     Trim(Rs("Id_Sucursal")), Format(Rs("Fecha"), "dd/MM/yyyy"), Trim(Rs("Tipo") & " " & Format(Rs("folio"), "000000")), _
                    Cuenta, Trim(NomCuenta), Trim(Clave), "0", FormatNumber(Rs("Costo"), 2), Trim(Rs("Articulo")), _
                    FormatNumber(Rs("CostoNeto"), 2), FormatNumber(Rs("Cantidad"), 2), Trim(Rs("Nombre")), Trim(Orden))
        Else
            DataGrid.Rows.Add(Trim(Rs("Movimiento")), Trim(Rs("Poliza")), Trim(Rs("Id_Empresa")), _
                                 Trim(Rs("id_sucursal")), Format(Rs("Fecha"), "dd/MM/yyyy"), Trim(Rs("Tipo") & " " & Format(Rs("folio"), "000000")), _
                                  Cuenta, TraeNomCuentaCtb(Glb_Id_Empresa, Cuenta), Trim(Rs("CentroCosto")), FormatNumber(Rs("Costo"), 2), "0", "", _
                                  FormatNumber(Rs("CostoNeto"), 2), FormatNumber(Rs("Cantidad"), 2), Trim(Rs("Nombre")), Trim(OrdenCcosto))
        End If

    End Sub
    ''' <summary>
    ''' Adds this line's debit and credit to the shared running totals, then writes status, line
    ''' count, totals and their combined figure to the policy's row in polizascaptura inside its own
    ''' transaction. It returns True only after a commit.
    ''' </summary>
    Private Function Total_Poliza(ByVal Poliza As String, ByVal Debe As Decimal, ByVal Haber As Decimal, ByVal Renglon As Integer) As Boolean

        On Error GoTo L0



        Total_Poliza = False

        TotDebe = TotDebe + Debe
        TotHaber = TotHaber + Haber

        Dim Estatus As String
        ' For example, running totals of 100.00 debit and 80.00 credit give DESCUADRE and a Cifra
        ' of 180.00. Totals of 100.00 and 100.00 give AGREGAR.
        If TotDebe <> TotHaber Then
            Estatus = "DESCUADRE"
        Else
            Estatus = "AGREGAR"
        End If

        Dim StSqlTemp As String
        Dim SwOk As Boolean
        StSqlTemp = ""
        StSqlTemp = StSqlTemp & " Estatus   = '" & Estatus & "', "
        StSqlTemp = StSqlTemp & " Renglones = '" & Renglon & "', "
        StSqlTemp = StSqlTemp & " Debe      = '" & FormatNumber(TotDebe, 2) & "', "
        StSqlTemp = StSqlTemp & " Haber     = '" & FormatNumber(TotHaber, 2) & "',"
        StSqlTemp = StSqlTemp & " Cifra     = '" & FormatNumber(TotDebe + TotHaber, 2) & "'"
        Dim MiTransaccion As SqlClient.SqlTransaction
        MiTransaccion = Glb_cnnServer.BeginTransaction


        ' A result of zero or less means no header row was updated, so the transaction is rolled
        ' back and the function returns False.
        If Modifica_TablaOFI("polizascaptura", StSqlTemp, "poliza = '" & Poliza & "'", MiTransaccion, False) <= 0 Then
            MsgBox("Error al modificar totales en tabla de Polizas en Captura ", MsgBoxStyle.Critical, "Poliza " & Poliza)
            MiTransaccion.Rollback()

            Exit Function
        End If
        MiTransaccion.Commit()


        Total_Poliza = True

        Exit Function
L0:
        ' The rollback is attempted only while the transaction still has a connection, because a
        ' transaction that was already committed or rolled back has none.
        If MiTransaccion IsNot Nothing Then
            If MiTransaccion.Connection IsNot Nothing Then MiTransaccion.Rollback()
            MiTransaccion.Dispose()
        End If
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error al actualizar la caratula de la poliza")

    End Function
    ''' <summary>
    ''' Returns True only when the account exists for the company, Afectable is not "NO" and Baja is
    ''' exactly "NO", compared after trimming and converting to upper case. A missing account
    ''' returns False.
    ''' </summary>
    Private Function ValidaCuenta(ByVal Id_Empresa As String, ByVal Cuenta As String)
        On Error GoTo L0
        Dim StSqlTemp As String
        Dim Rs As SqlClient.SqlDataReader
        StSqlTemp = "Select Afectable, Baja From CuentasCtb                   "
        StSqlTemp = StSqlTemp & " Where Id_Empresa = @Id_Empresa     "
        StSqlTemp = StSqlTemp & " And Id_cuentactb = @Id_CuentaCtb         "
        Dim objCommand As New SqlClient.SqlCommand(StSqlTemp, Glb_cnnServer)
        objCommand.Parameters.AddWithValue("@Id_Empresa", Trim(Id_Empresa))
        objCommand.Parameters.AddWithValue("@Id_CuentaCtb", Trim(Cuenta))

        Rs = objCommand.ExecuteReader()

        If Not Rs.HasRows Then
            Rs.Close()
            Rs = Nothing
            ValidaCuenta = False
            Exit Function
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
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( ValidaCuenta )")

    End Function
    ''' <summary>
    ''' Reloads the branch list and then selects a branch: the global branch first, replaced by the
    ''' branch text box when that box is not blank.
    ''' </summary>
    Private Sub Cbo_Id_Empresa_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        pubRellenarCboSucursales(Me.Cbo_id_Sucursal, False, Glb_TipoSucursales_Contabilidad)

        If Me.Cbo_id_Sucursal.Items.Count >= 1 Then
            Me.Cbo_id_Sucursal.Text = Trim(Glb_Id_Sucursal)
            If Trim(Me.Txt_Id_Sucursal.Text) <> "" Then
                Me.Cbo_id_Sucursal.Text = Trim(Me.Txt_Id_Sucursal.Text)
            End If
        End If
    End Sub
    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub
    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' The tab control is sized to fill the form below the filter frame, and the grid fills the tab
    ''' control. Errors are skipped so that resizing never shows a message.
    ''' </summary>
    Private Sub FrmPolizasAlmGarantiasRe_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        SSTab.Height = (Me.Height - FrameConsultas.Height) - 40
        Grid.Height = SSTab.Height - 40
    End Sub
    Private Sub Cmd_Poliza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_GrabarPoliza.Click

        ' The grid's row count includes the appended TOTALES row, so this count is compared
        ' against the displayed rows, not against the lines read.
        If Grid.Rows.Count <= 2 Then
            MsgBox("No Se Encontraron Registros Para Generar La Poliza, Verifica", MsgBoxStyle.Critical, "Sin Registros")
            Exit Sub
        End If
        Dim ArrResultado(4) As String
        ' Any line whose account name came back as NO EXISTE blocks generation entirely.
        If dtDetallePoliza.Compute("count(cuenta)", "NombreCta='NO EXISTE'") > 0 Then
            MsgBox("Imposible generar la Poliza cuando hay cuentas No Existentes, revice su informacion", MsgBoxStyle.Exclamation, "Informacion Incorrecta")
            Exit Sub
        End If

        ' The policy series and date come from the form, and the date follows the end of the range
        ' unless the user changes it.
        ArrResultado = SP_Genera_PolizaxMovto(dtDetallePoliza, Glb_Id_Empresa.Trim, txtSeriePoliza.Text.Trim, dpFechaPoliza.Value, "", "MOVTOSINVENTDET", 1)

        ' Element 1 being zero is treated as success, and element 0 is shown as the number of
        ' policies created. On success the preview is emptied so the same lines cannot be saved
        ' twice from this view.
        If ArrResultado(1) = 0 Then
            MsgBox("Se Generaron " & ArrResultado(0) & "  Polizas en Captura Correctamente", MsgBoxStyle.Information, "Generacion de Polizas")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Cmd_GrabarPoliza.Enabled = False
            dtDetallePoliza.Rows.Clear()
            Grid.DataSource = dtDetallePoliza
        Else
            MsgBox("La Poliza no pudo registrarse Correctamente, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Generacion de Polizas")
        End If

    End Sub
    ''' <summary>
    ''' Colours each row while it is painted. The TOTALES row is yellow, rows with a positive debit
    ''' are khaki and other rows are white. Missing or nonexistent account names and empty policy
    ''' cells are highlighted in salmon.
    ''' </summary>
    Private Sub Grid_CellPainting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles Grid.CellPainting
        If e.RowIndex >= 0 Then

            If Grid.Rows(e.RowIndex).Cells("ColMovimiento").Value.ToString.Trim.ToUpper = "TOTALES" Then
                Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Yellow
            Else
                ' Debe is read from the row bound to this grid row, so sorting does not affect it.
                Dim DebeFila As Object = CType(Grid.Rows(e.RowIndex).DataBoundItem, DataRowView).Item("Debe")
                If Not IsDBNull(DebeFila) AndAlso DebeFila > 0 Then

                    Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Khaki
                Else
                    Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
                End If
            End If

            If (Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.Length <= 0) Or (Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.ToUpper = "NO EXISTE") Then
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
    ''' Each time the end date loses focus, the policy date is copied from it.
    ''' </summary>
    Private Sub DpFechaFin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DpFechaFin.LostFocus
        Me.dpFechaPoliza.Value = Me.DpFechaFin.Value
    End Sub
End Class
