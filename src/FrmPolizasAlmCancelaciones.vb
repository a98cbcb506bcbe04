''' <summary>
''' Loads the accounting entries for inventory cancellations that a stored procedure pre-builds for
''' one branch (or all branches) and a date range, lets the user review them in a grid, and posts
''' them as policies through SP_Genera_PolizaxMovto. The form-level DataTable dtDetallePoliza is the
''' shared state: Load creates its columns once, RellenaGrid clears and refills it from the reader,
''' adds a TOTALES row and binds it to Grid, and Cmd_Poliza_Click sends that same table to be
''' posted. TotDebe and TotHaber hold the debit and credit sums that decide whether posting is
''' enabled. Grid_CellPainting colours rows and cells from the bound values, so every refresh is
''' reflected without extra code.
''' </summary>
Public Class FrmPolizasAlmCancelaciones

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
    ''' Running debit and credit totals; RellenaGrid overwrites them with the table sums, while
    ''' Total_Poliza adds to whatever they already hold.
    ''' </summary>
    Private TotDebe As Decimal
    Private TotHaber As Decimal
    Private FechaSerieIni As Date
    Private FechaSerieFin As Date
    Private FolioAutomatico As String
    Private SerieAutomatica As Boolean

    ''' <summary>
    ''' One instance is reused across refreshes, so its columns are created only once, in Load;
    ''' adding them again would raise a duplicate-column error.
    ''' </summary>
    Dim dtDetallePoliza As New DataTable("DetallePoliza")
    Private PolizaOk As Boolean
    Private PolizaHecha As Boolean

#Region " Forms Generado "

    ''' <summary>
    ''' Any missing column name raises an error that jumps to L0, skipping the formatting that
    ''' follows it. ColOrden is aligned twice, and the later left alignment is the one that stays.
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

    ''' <summary>
    ''' Formatting runs before any data is bound, and the table columns are built here so
    ''' RellenaGrid can fill rows. Posting stays disabled until a balanced refresh turns it on.
    ''' </summary>
    Private Sub FrmPolizasAlmCancelaciones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormateaGrid()

        pubRellenarCboSucursales(Cbo_id_Sucursal, False, Glb_TipoSucursales_Contabilidad)
        CrearDtDetallePoliza()

        Cmd_GrabarPoliza.Enabled = False

        ' These give the first and last day of the current month. DaysInMonth returns 28 to 31.
        DpFechaIni.Value = New Date(Now.Year, Now.Month, 1)
        DpFechaFin.Value = New Date(Now.Year, Now.Month, System.DateTime.DaysInMonth(Now.Year, Now.Month))
    End Sub
    ''' <summary>
    ''' Column order matters: the TOTALES row in RellenaGrid is added by position, so its values
    ''' line up with these columns in this order. Date and numeric columns accept nulls so that row
    ''' can leave them empty.
    ''' </summary>
    Sub CrearDtDetallePoliza()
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

#End Region

    Private Sub Cmd_Reporte_Click()
    End Sub
    Private Sub Cmd_Resumen_Click()
    End Sub

    ''' <summary>
    ''' BtnCancelar is raised while the pointer is over the exit button and cleared when it leaves.
    ''' </summary>
    Private Sub CmdSalir_MouseEnter(sender As Object, e As EventArgs) Handles cmdSalir.MouseEnter
        BtnCancelar = True
    End Sub
    Private Sub CmdSalir_MouseHover(sender As Object, e As EventArgs) Handles cmdSalir.MouseHover
        BtnCancelar = True
    End Sub
    Private Sub CmdSalir_MouseLeave(sender As Object, e As EventArgs) Handles cmdSalir.MouseLeave
        BtnCancelar = False
    End Sub


    ''' <summary>
    ''' Reads the pre-built entries into dtDetallePoliza, appends a totals row, binds the grid and
    ''' enables posting only when at least one entry was read and debits equal credits. Errors go to
    ''' L0, which closes the reader and disables posting.
    ''' </summary>
    Private Sub RellenaGrid()
        On Error GoTo L0

        Dim Sql_Condicion As String
        Dim Control As Integer

        Dim dtCancelaciones As SqlClient.SqlDataReader
        Dim RowDtDetalle As DataRow

        If Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODAS" And Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODOS" Then
            Sql_Condicion = Cbo_id_Sucursal.Text.Trim
        Else
            Sql_Condicion = ""
        End If

        ' The start bound is padded to the first second of its day and the end bound to the last
        ' second, so both picked days are included whole.
        dtCancelaciones = SP_GeneraPre_PolizaCancelaciones(Glb_Id_Empresa.Trim, Sql_Condicion.Trim, Format(DpFechaIni.Value, "yyyy/MM/dd") & " 00:00:00'", Format(DpFechaFin.Value, "yyyy/MM/dd") & " 23:59:59'")

        ' Clearing first also drops the previous TOTALES row, so repeated refreshes do not pile up
        ' stale rows.
        dtDetallePoliza.Rows.Clear()
        While dtCancelaciones.Read
            RowDtDetalle = dtDetallePoliza.NewRow
            RowDtDetalle("Movimiento") = dtCancelaciones("Movimiento").ToString
            RowDtDetalle("Poliza") = dtCancelaciones("Poliza").ToString
            RowDtDetalle("Empresa") = dtCancelaciones("Empresa").ToString
            RowDtDetalle("Sucursal") = dtCancelaciones("Sucursal").ToString
            RowDtDetalle("Fecha") = dtCancelaciones("Fecha")
            RowDtDetalle("Tipo") = dtCancelaciones("Tipo").ToString
            RowDtDetalle("Folio") = dtCancelaciones("Folio")
            RowDtDetalle("Cuenta") = dtCancelaciones("Cuenta").ToString
            RowDtDetalle("NombreCta") = dtCancelaciones("NombreCta").ToString
            RowDtDetalle("Debe") = dtCancelaciones("Debe")
            RowDtDetalle("Haber") = dtCancelaciones("Haber")
            RowDtDetalle("Articulo") = dtCancelaciones("Articulo").ToString
            RowDtDetalle("Gastos") = dtCancelaciones("Gastos")
            RowDtDetalle("Costo") = dtCancelaciones("Costo")
            RowDtDetalle("Cantidad") = dtCancelaciones("Cantidad")
            RowDtDetalle("Descripcion") = dtCancelaciones("Descripcion").ToString
            RowDtDetalle("Agrupar") = dtCancelaciones("Agrupar").ToString
            RowDtDetalle("Orden") = dtCancelaciones("Orden").ToString
            RowDtDetalle("Concepto") = dtCancelaciones("Concepto").ToString
            dtDetallePoliza.Rows.Add(RowDtDetalle)

            Control += 1
            ' Keeping Maximum one above Value stops the bar from raising an out-of-range error;
            ' after three rows Maximum is 4 and Value is 3.
            Barra.Maximum = Control + 1
            Barra.Value = Control
        End While
        dtCancelaciones.Close()

        PolizaOk = True
        PolizaHecha = True

        Barra.Value = 0

        ' Summing is skipped for an empty result so both totals become zero rather than a null
        ' sum.
        If dtDetallePoliza.Rows.Count > 0 Then
            TotDebe = dtDetallePoliza.Compute("sum(Debe)", "")
            TotHaber = dtDetallePoliza.Compute("sum(Haber)", "")
        Else
            TotDebe = Decimal.Zero
            TotHaber = Decimal.Zero
        End If

        Txt_Folio.Text = ""

        ' Nothing leaves the date and numeric cells of this row null. Grid_CellPainting recognises
        ' the row by its TOTALES text, and because it is part of the table it is also passed on
        ' when posting.
        dtDetallePoliza.Rows.Add("TOTALES", "", "", "", Nothing, "", Nothing, "", "", FormatNumber(TotDebe, 2), FormatNumber(TotHaber, 2), "", Nothing, Nothing, Nothing, "", "")

        ''---------------------------Codigo para actualizar las columnas del Grid con respecto al datatable 
        Grid.DataSource = dtDetallePoliza

        Txt_TotDebe.Text = FormatNumber(TotDebe, 2)
        Txt_TotHaber.Text = FormatNumber(TotHaber, 2)

        Barra.Value = Barra.Maximum
        Me.Text = " ( " & Control & " ) Asientos Contables "

        Me.Cursor = Cursors.Default

        ' Posting needs at least one entry and equal totals; for example debits 1,500.00 against
        ' credits 1,499.99 keep the button disabled.
        If Control >= 1 And TotDebe = TotHaber And PolizaOk = True And PolizaHecha = True Then
            Cmd_GrabarPoliza.Enabled = True
            Cmd_GrabarPoliza.Focus()
        Else
            Cmd_GrabarPoliza.Enabled = False
        End If

        Exit Sub

L0:
        Me.Cursor = Cursors.Default
        If dtCancelaciones IsNot Nothing AndAlso Not dtCancelaciones.IsClosed Then dtCancelaciones.Close()
        Cmd_GrabarPoliza.Enabled = False
        MsgBox(Err.Description, vbCritical, "Error ( RellenaGrid )")
    End Sub
    ''' <summary>
    ''' Adds one grid row by position, so the values must follow the grid column order. A HABER
    ''' entry puts the cost in the credit column, zero in the debit and Clave in the cost-centre
    ''' column; any other type does the reverse and looks up the account name. The account comes
    ''' from the Cuenta field, not a parameter, and the folio is padded to six digits, so folio 42
    ''' shows as 000042.
    ''' </summary>
    Private Sub AgregaFila(ByRef DataGrid As DataGridView, ByRef Rs As SqlClient.SqlDataReader, Tipo As String, ByRef NomCuenta As String, ByRef Orden As Integer)
        If Trim(UCase(Tipo)) = "HABER" Then
            DataGrid.Rows.Add(Trim(Rs("Movimiento")), _
                          Trim(Rs("Poliza")), _
                          Trim(Rs("Id_Empresa")), _
                          Trim(Rs("Id_Sucursal")), _
                          Format(Rs("Fecha"), "dd/MM/yyyy"), _
                          Trim(Rs("Tipo") & " " & Format(Rs("folio"), "000000")), _
                          Cuenta, _
                          Trim(NomCuenta), _
                          Trim(Clave), _
                          "0", _
                          FormatNumber(Rs("Costo"), 2), _
                          Trim(Rs("Articulo")), _
                          FormatNumber(Rs("CostoNeto"), 2), _
                          FormatNumber(Rs("Cantidad"), 2), _
                          Trim(Rs("Nombre")) & "", _
                              Trim(Orden))
        Else
            ' The debit branch takes its order from the OrdenCcosto field and ignores the Orden
            ' argument.
            DataGrid.Rows.Add(Trim(Rs("Movimiento")), _
                          Trim(Rs("Poliza")), _
                          Trim(Rs("Id_Empresa")), _
                          Trim(Rs("id_sucursal")), _
                          Format(Rs("Fecha"), "dd/MM/yyyy"), _
                          Trim(Rs("Tipo") & " " & Format(Rs("folio"), "000000")), _
                          Cuenta, _
                          TraeNomCuentaCtb(Glb_Id_Empresa, Cuenta), _
                          (Trim(Rs("CentroCosto"))), _
                          FormatNumber(Rs("Costo"), 2), _
                          "0", _
                          "", _
                          FormatNumber(Rs("CostoNeto"), 2), _
                          FormatNumber(Rs("Cantidad"), 2), _
                          Trim(Rs("Nombre")) & "", _
                              Trim(OrdenCcosto))

        End If

    End Sub
    ''' <summary>
    ''' Adds the given amounts to the running totals and writes them to the matching polizascaptura
    ''' row in its own transaction, returning True only if at least one row was updated. For
    ''' example, totals of 100 debit and 80 credit store status DESCUADRE, and the Cifra column gets
    ''' 180.
    ''' </summary>
    Private Function Total_Poliza(ByVal Poliza As String, ByVal Debe As Decimal, ByVal Haber As Decimal, ByVal Renglon As Integer) As Boolean
        On Error GoTo L0

        Dim Sql As String
        Dim Cbo_Estatus As String
        Total_Poliza = False

        TotDebe = TotDebe + Debe
        TotHaber = TotHaber + Haber

        ' Any difference between the totals marks the policy as unbalanced; equal totals mark it
        ' AGREGAR.
        If TotDebe <> TotHaber Then
            Cbo_Estatus = "DESCUADRE"
        Else
            Cbo_Estatus = "AGREGAR"
        End If

        Sql = ""
        Sql = Sql & " Estatus   = '" & Cbo_Estatus & "', "
        Sql = Sql & " Renglones = '" & Renglon & "', "
        Sql = Sql & " Debe      = '" & FormatNumber(TotDebe, 2) & "', "
        Sql = Sql & " Haber     = '" & FormatNumber(TotHaber, 2) & "',"
        Sql = Sql & " Cifra     = '" & FormatNumber(TotDebe + TotHaber, 2) & "'"

        Dim Trans As SqlClient.SqlTransaction
        Trans = Glb_cnnServer.BeginTransaction
        ' Quotes in the policy key are doubled so the filter text stays one literal. Zero affected
        ' rows counts as a failure and is rolled back.
        If Modifica_TablaOFI("polizascaptura", Sql, "poliza = '" & Replace(Poliza, "'", "''") & "'", Trans, False) <= 0 Then
            MsgBox("Error al modificar totales en tabla de Polizas en Captura ", vbCritical, "Poliza " & Poliza)
            Trans.Rollback()

            Exit Function
        Else
            Trans.Commit()
        End If


        Total_Poliza = True

        Exit Function

L0:
        MsgBox(Err.Description, vbCritical, "Error al actualizar la caratula de la poliza")
    End Function
    ''' <summary>
    ''' Returns True only when the account exists for the company, is not flagged Afectable = NO and
    ''' has Baja exactly NO; an account with Afectable SI and Baja SI returns False. With no
    ''' declared return type the result is an Object.
    ''' </summary>
    Private Function ValidaCuenta(ByVal Id_Empresa As String, ByVal Cuenta As String)
        On Error GoTo L0

        Dim Sql As String
        Dim cmd As SqlClient.SqlCommand
        Dim Rs_Cta As SqlClient.SqlDataReader

        Sql = "Select Afectable, Baja From CuentasCtb " & _
              "                  Where Id_Empresa = @Id_Empresa     " & _
              "                  And Id_cuentactb = @Id_CuentaCtb         "

        cmd = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Id_Empresa))
        cmd.Parameters.AddWithValue("@Id_CuentaCtb", Trim(Cuenta))
        Rs_Cta = cmd.ExecuteReader

        ' No row means the account does not exist, so it is rejected before the reader is read.
        If Not Rs_Cta.HasRows Then
            Rs_Cta.Close()
            Rs_Cta = Nothing
            ValidaCuenta = False
            Exit Function
        End If

        Rs_Cta.Read()

        ValidaCuenta = True

        If Trim(UCase(Rs_Cta("Afectable"))) = "NO" Then
            ValidaCuenta = False
        End If

        If Trim(UCase(Rs_Cta("BAJA"))) <> "NO" Then
            ValidaCuenta = False
        End If

        Rs_Cta.Close()
        Rs_Cta = Nothing

        Exit Function
L0:
        MsgBox(Err.Description, vbCritical, "Error ( ValidaCuenta )")
    End Function
    ''' <summary>
    ''' Refills the branches, then selects the global branch, which a non-blank Txt_Id_Sucursal
    ''' overrides.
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
    Private Sub cmdRefrescar_Click(sender As System.Object, e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub
    Private Sub cmdSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Errors while resizing are ignored; the tab and grid keep 40-pixel margins below the form and
    ''' tab heights.
    ''' </summary>
    Private Sub frmPolConsumo_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        On Error Resume Next

        SSTab.Height = Me.Height - FrameConsultas.Height - 40
        Grid.Height = SSTab.Height - 40

    End Sub
    ''' <summary>
    ''' Posts the reviewed entries. Rows are refused when there are too few, or when any account is
    ''' marked NO EXISTE, the same marker the painter shows in salmon.
    ''' </summary>
    Private Sub Cmd_Poliza_Click(sender As Object, e As System.EventArgs) Handles Cmd_GrabarPoliza.Click
        ' After a fill the grid always holds the TOTALES row, so two rows or fewer are treated as
        ' having nothing to post.
        If Grid.Rows.Count <= 2 Then
            MsgBox("No Se Encontraron Registros Para Generar La Poliza, Verifica", vbCritical, "Sin Registros")
            Exit Sub
        End If
        Dim result(4) As String
        If dtDetallePoliza.Compute("count(cuenta)", "NombreCta='NO EXISTE'") > 0 Then
            MsgBox("Imposible generar la Poliza cuando hay cuentas No Existentes, revice su informacion", MsgBoxStyle.Exclamation, "Informacion Incorrecta")
            Exit Sub
        End If
        ' The returned array replaces the one declared above; a zero in element 1 is taken as
        ' success, and element 0 is reported as the number of policies created.
        result = SP_Genera_PolizaxMovto(dtDetallePoliza, Glb_Id_Empresa.Trim, txtSeriePoliza.Text.Trim, dpFechaPoliza.Value, "", "MOVTOSINVENTDET", 1)
        If CDbl(result(1)) = 0 Then
            MsgBox("Se Generaron " & result(0) & "  Polizas en Captura Correctamente", vbInformation, "Generacion de Polizas")
            Me.Cursor = Cursors.Default
            Cmd_GrabarPoliza.Enabled = False
            ' Clearing the table and disabling the button prevents the same entries from being
            ' posted twice until the next refresh.
            dtDetallePoliza.Rows.Clear()
            Grid.DataSource = dtDetallePoliza
        Else
            MsgBox("La Poliza no pudo registrarse Correctamente, verifique informacion e intente nuevamente ", vbInformation, "Generacion de Polizas")
        End If
    End Sub

    ''' <summary>
    ''' Runs for every cell paint, so colours always follow the current bound values; the header row
    ''' (index -1) is skipped.
    ''' </summary>
    Private Sub Grid_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles Grid.CellPainting
        If e.RowIndex >= 0 Then
            If Grid.Rows(e.RowIndex).Cells("ColMovimiento").Value.ToString.Trim.ToUpper = "TOTALES" Then
                Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Yellow
            ElseIf Not IsDBNull(CType(Grid.Rows(e.RowIndex).DataBoundItem, DataRowView).Item("Debe")) AndAlso CType(Grid.Rows(e.RowIndex).DataBoundItem, DataRowView).Item("Debe") > 0 Then
                Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Khaki
            Else
                Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            End If
            Select Case True
                ' Blank names and the NO EXISTE marker are both shown in salmon, flagging accounts
                ' that would block posting.
                Case Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.Length <= 0 Or
                 Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.ToUpper = "NO EXISTE"
                    Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = Color.LightSalmon
                Case Else
                    Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = Color.LightYellow
            End Select
            ' A filled policy cell shows green and an empty one shows salmon.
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
    ''' Keeps the policy date equal to the end of the range each time the end date loses focus.
    ''' </summary>
    Private Sub DpFechaFin_LostFocus(sender As Object, e As EventArgs) Handles DpFechaFin.LostFocus
        dpFechaPoliza.Value = DpFechaFin.Value
    End Sub
End Class
