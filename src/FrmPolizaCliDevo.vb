''' <summary>
''' Reads accounting entry rows for the selected company, branch and date range through
''' SP_GeneraPre_PolizaCliDevos, shows them in a grid with a closing totals row, and sends the whole
''' table to SP_Genera_PolizaxMovto to create the journal entries. The DataTable dtDetallePoliza is
''' the shared state: Load gives it its columns once, RellenaGrid refills it and binds it to the
''' grid, and the posting click reads it and then empties it. The posting button is enabled only
''' after a load whose debit and credit sums are equal, and it is disabled again after a successful
''' post. CellPainting colours rows and cells from the bound data.
''' </summary>
Public Class FrmPolizaCliDevo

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
    ''' Debit and credit sums of the loaded rows, taken before the totals row is added; RellenaGrid
    ''' uses them to decide whether posting is allowed.
    ''' </summary>
    Dim TotDebe As Decimal
    Dim TotHaber As Decimal
    Dim FechaSerieIni As Date
    Dim FechaSerieFin As Date
    Dim FolioAutomatico As String
    Dim SerieAutomatica As Boolean
    ''' <summary>
    ''' Gets its columns once, in CrearDtDetallePoliza, and is then refilled on every refresh, so
    ''' its column set stays fixed for the life of the form.
    ''' </summary>
    Dim dtDetallePoliza As New DataTable("DetallePoliza")
    ''' <summary>
    ''' Set to True by RellenaGrid once every reader row has been read, and checked with the balance
    ''' before the posting button is enabled.
    ''' </summary>
    Dim PolizaOk As Boolean
    Dim PolizaHecha As Boolean


    ''' <summary>
    ''' Each column is looked up by name, so if any named column is missing, control jumps to L0 and
    ''' the later formatting steps are skipped. ColOrden is aligned twice, and the second setting,
    ''' MiddleLeft, is the one that stays.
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


        ' This is the grid-wide default, and the bold fonts set per column below take precedence
        ' over it for those columns.
        Grid.DefaultCellStyle.Font = New System.Drawing.Font("Calibri", 8.25, FontStyle.Regular)


        Grid.Columns("ColDebe").DefaultCellStyle.Font = New System.Drawing.Font("Calibri", 8.25, FontStyle.Bold)
        Grid.Columns("ColHaber").DefaultCellStyle.Font = New System.Drawing.Font("Calibri", 8.25, FontStyle.Bold)
        Grid.Columns("ColCuentaCtb").DefaultCellStyle.Font = New System.Drawing.Font("Calibri", 8.25, FontStyle.Bold)
        Grid.Columns("ColNombreCuentaCtb").DefaultCellStyle.Font = New System.Drawing.Font("Calibri", 8.25, FontStyle.Bold)
        Grid.Columns("ColPoliza").DefaultCellStyle.Font = New System.Drawing.Font("Calibri", 8.25, FontStyle.Bold)
        Exit Sub
L0:
        MsgBox(Err.Description, vbCritical, "Error ( FormateaGrid )")
    End Sub
    ''' <summary>
    ''' CrearDtDetallePoliza must run exactly once before any refresh, because adding the same
    ''' column names again would throw.
    ''' </summary>
    Private Sub FrmPolizaCliDevo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VOficina.btnMostrar(Me.cmdRefrescar)
        FormateaGrid()
        pubRellenarCboSucursales(Cbo_id_Sucursal, False, Glb_TipoSucursales_Contabilidad)
        CrearDtDetallePoliza()
        ' Stays disabled until RellenaGrid finds at least one row and equal debit and credit
        ' totals.
        Cmd_GrabarPoliza.Enabled = False

        ' These dates are built from their year, month and day parts. The range
        ' is the first through the last day of the current month, for example 1 to 30 in a 30-day
        ' month.
        DpFechaIni.Value = New Date(Now.Year, Now.Month, 1)
        DpFechaFin.Value = New Date(Now.Year, Now.Month, DateTime.DaysInMonth(Now.Year, Now.Month))

    End Sub

    ''' <summary>
    ''' The column order matters, because RellenaGrid adds the totals row by position. That row's 18
    ''' values fill Movimiento through Orden and leave Concepto null. The date and numeric columns
    ''' accept nulls, because the reader and the totals row can supply them.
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
    Private Sub Cmd_Reporte_Click()
    End Sub

    Private Sub Cmd_Resumen_Click()
    End Sub

    ''' <summary>
    ''' The global BtnCancelar is raised while the pointer is on the exit button, on enter and on
    ''' hover, and cleared when it leaves.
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
    Private Sub RellenaGrid()
        On Error GoTo L0
        Dim Rs As SqlClient.SqlDataReader
        Dim drow As DataRow
        Dim Sucursal As String

        If Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODAS" And Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODOS" Then
            Sucursal = Cbo_id_Sucursal.Text.Trim
        Else
            Sucursal = ""
        End If
        ' The start date gets 00:00:00 and the end date 23:59:59, so both end days are included
        ' whole. A range from the 1st to the 30th reaches up to the last second of the 30th.
        Rs = SP_GeneraPre_PolizaCliDevos(Glb_Id_Empresa.Trim, Sucursal.Trim, (Format(DpFechaIni.Value, "yyyy/MM/dd") & " 00:00:00'"), (Format(DpFechaFin.Value, "yyyy/MM/dd") & " 23:59:59'"))
        Dim cont As Integer
        ' Old rows are removed first, so each refresh replaces the grid contents instead of adding
        ' to them.
        dtDetallePoliza.Rows.Clear()
        While Rs.Read
            drow = dtDetallePoliza.NewRow
            drow("Movimiento") = Rs("Movimiento").ToString
            drow("Poliza") = Rs("Poliza").ToString
            drow("Empresa") = Rs("Empresa").ToString
            drow("Sucursal") = Rs("Sucursal").ToString
            drow("Fecha") = Rs("Fecha")
            drow("Tipo") = Rs("Tipo").ToString
            ' Numeric values are stored as read, so a NULL from the reader stays a null in the
            ' Decimal columns.
            drow("Folio") = Rs("Folio")
            drow("Cuenta") = Rs("Cuenta").ToString
            drow("NombreCta") = Rs("NombreCta").ToString
            drow("Debe") = Rs("Debe")
            drow("Haber") = Rs("Haber")
            drow("Articulo") = Rs("Articulo").ToString
            drow("Gastos") = Rs("Gastos")
            drow("Costo") = Rs("Costo")
            drow("Cantidad") = Rs("Cantidad")
            drow("Descripcion") = Rs("Descripcion").ToString
            drow("Agrupar") = Rs("Agrupar").ToString
            drow("Orden") = Rs("Orden").ToString
            drow("Concepto") = Rs("Concepto").ToString

            dtDetallePoliza.Rows.Add(drow)
            cont = cont + 1
            ' The maximum is kept one above the count so that Value never passes Maximum. After 3
            ' rows, Maximum is 4 and Value is 3.
            Me.Barra.Maximum = cont + 1
            Me.Barra.Value = cont
        End While
        Rs.Close()
        PolizaOk = True
        PolizaHecha = True

        Me.Barra.Value = 0

        ' The sums are computed only when rows exist, because a sum over an empty table gives
        ' DBNull, which cannot be assigned to a Decimal.
        If dtDetallePoliza.Rows.Count > 0 Then
            TotDebe = dtDetallePoliza.Compute("sum(Debe)", "")
            TotHaber = dtDetallePoliza.Compute("sum(Haber)", "")
        Else
            TotDebe = 0
            TotHaber = 0
        End If
        Txt_Folio.Text = ""
        ' The totals row is added after the sums are taken, so it is not counted in them. It stays
        ' in the table and becomes the last grid row, where CellPainting recognises it by its
        ' TOTALES text.
        dtDetallePoliza.Rows.Add("TOTALES", "", "", "", Nothing, "", Nothing, "", "", FormatNumber(TotDebe, 2), FormatNumber(TotHaber, 2), "", Nothing, Nothing, Nothing, "", "", "")
        Grid.DataSource = dtDetallePoliza
        Txt_TotDebe.Text = FormatNumber(TotDebe, 2)
        Txt_TotHaber.Text = FormatNumber(TotHaber, 2)
        Barra.Value = Barra.Maximum
        ' The caption shows the number of rows read from the reader, which leaves out the totals
        ' row.
        Me.Text = " ( " & cont & " ) Asientos Contables "
        Me.Cursor = Cursors.Default

        ' Balance is an exact Decimal comparison. Debits of 1500.00 against credits of 1500.00
        ' enable posting, while 1500.00 against 1499.99 keeps the button disabled, as does a load
        ' with no rows.
        If cont >= 1 And TotDebe = TotHaber And PolizaOk = True And PolizaHecha = True Then
            Cmd_GrabarPoliza.Enabled = True
            Cmd_GrabarPoliza.Focus()
        Else
            Cmd_GrabarPoliza.Enabled = False
        End If

        Exit Sub
L0:
        ' The error path restores the cursor, closes an open reader so the shared connection can
        ' be used again, and blocks posting.
        Me.Cursor = Cursors.Default
        If Rs IsNot Nothing AndAlso Not Rs.IsClosed Then Rs.Close()
        Cmd_GrabarPoliza.Enabled = False
        MsgBox(Err.Description, vbCritical, "Error ( RellenaGrid )")
    End Sub

    Private Sub AgregaFila(ByRef DataGrid As DataGridView, ByRef Rs As SqlClient.SqlDataReader, ByVal Tipo As String, ByRef NomCuenta As String, ByRef Orden As Integer)
        If Trim(UCase(Tipo)) = "HABER" Then
            DataGrid.Rows.Add(Trim(Rs("Movimiento")), Trim(Rs("Poliza")), Trim(Rs("Id_Empresa")), Trim(Rs("Id_Sucursal")), Format(Rs("Fecha"), "dd/MM/yyyy"), Trim(Rs("Tipo") & " " & Format(Rs("folio"), "000000")), Cuenta, Trim(NomCuenta), Trim(Clave), "0", FormatNumber(Rs("Costo"), 2), Trim(Rs("Articulo")), FormatNumber(Rs("CostoNeto"), 2), FormatNumber(Rs("Cantidad"), 2), Trim(Rs("Nombre")), Trim(Orden))
        Else
            DataGrid.Rows.Add(Trim(Rs("Movimiento")), Trim(Rs("Poliza")), Trim(Rs("Id_Empresa")), Trim(Rs("id_sucursal")), Format(Rs("Fecha"), "dd/MM/yyyy"), Trim(Rs("Tipo") & " " & Format(Rs("folio"), "000000")), Cuenta, TraeNomCuentaCtb(Glb_Id_Empresa, Cuenta), Trim(Rs("CentroCosto")), FormatNumber(Rs("Costo"), 2), "0", "", FormatNumber(Rs("CostoNeto"), 2), FormatNumber(Rs("Cantidad"), 2), Trim(Rs("Nombre")), Trim(OrdenCcosto))
        End If
    End Sub
    Private Function Total_Poliza(ByVal Poliza As String, ByVal Debe As Decimal, ByVal Haber As Decimal, ByVal Renglon As Integer) As Boolean
        On Error GoTo L0
        Dim Status As String
        Dim Consulta As String
        Dim Cifra As Decimal
        Dim Trans As SqlClient.SqlTransaction

        Total_Poliza = False
        TotDebe = TotDebe + Debe
        TotHaber = TotHaber + Haber
        If TotDebe <> TotHaber Then
            Status = "DESCUADRE"
        Else
            Status = "AGREGAR"
        End If

        Consulta = ""
        Consulta = Consulta & " Estatus   = '" & Status & "', "
        Consulta = Consulta & " Renglones = '" & Renglon & "', "
        Consulta = Consulta & " Debe      = '" & FormatNumber(TotDebe, 2) & "', "
        Consulta = Consulta & " Haber     = '" & FormatNumber(TotHaber, 2) & "',"
        Consulta = Consulta & " Cifra     = '" & FormatNumber(TotDebe + TotHaber, 2) & "'"
        Trans = Glb_cnnServer.BeginTransaction
        If Modifica_TablaOFI("polizascaptura", Consulta, "poliza = '" & Poliza & "'", Trans, False) <= 0 Then
            MsgBox("Error al modificar totales en tabla de Polizas en Captura ", vbCritical, "Poliza " & Poliza)
            Trans.Rollback()
            Exit Function
        End If
        Trans.Commit()
        Return True
L0:
        MsgBox(Err.Description, vbCritical, "Error al actualizar la caratula de la poliza")
    End Function

    Private Function ValidaCuenta(ByVal Id_Empresa As String, ByVal Cuenta As String)
        On Error GoTo L0
        Dim Rs As SqlClient.SqlDataReader
        Dim Consulta As String
        Dim Cmd As SqlClient.SqlCommand
        Consulta = "Select Afectable, Baja From CuentasCtb                   "
        Consulta = Consulta & " Where Id_Empresa = @Id_Empresa     "
        Consulta = Consulta & " And Id_cuentactb = @Cuenta         "
        Cmd = New SqlClient.SqlCommand(Consulta, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Id_Empresa))
        Cmd.Parameters.AddWithValue("@Cuenta", Trim(Cuenta))
        Rs = Cmd.ExecuteReader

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
        Return ValidaCuenta
L0:
        If Rs IsNot Nothing AndAlso Not Rs.IsClosed Then Rs.Close()
        MsgBox(Err.Description, vbCritical, "Error ( ValidaCuenta )")
    End Function

    Private Sub Cbo_Id_Empresa_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        pubRellenarCboSucursales(Cbo_id_Sucursal, False, Glb_TipoSucursales_Contabilidad)

        If Cbo_id_Sucursal.Items.Count >= 1 Then
            Cbo_id_Sucursal.Text = Trim(Glb_Id_Sucursal)
            If Trim(Txt_Id_Sucursal.Text) <> "" Then
                Cbo_id_Sucursal.Text = Trim(Txt_Id_Sucursal.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each refresh reloads the data from the current combo and date values and decides again
    ''' whether posting is allowed.
    ''' </summary>
    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The tab fills the height left under the query frame, and the grid sits 40 pixels shorter. A
    ''' 600-pixel form with a 120-pixel frame gives a 440 tab and a 400 grid. Resume Next ignores
    ''' any error raised while resizing.
    ''' </summary>
    Private Sub frmPolConsumo_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        SSTab.Height = Me.Height - FrameConsultas.Height - 40
        Grid.Height = SSTab.Height - 40
    End Sub

    Private Sub Cmd_Poliza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_GrabarPoliza.Click

        Dim Poliza(4) As String

        ' The grid always holds the totals row, so two rows or fewer are refused as having nothing
        ' to post.
        If Grid.Rows.Count <= 2 Then
            MsgBox("No Se Encontraron Registros Para Generar La Poliza, Verifica", MsgBoxStyle.Critical, "Sin Registros")
            Exit Sub
        End If
        ' Posting is refused while any row carries the account name NO EXISTE. Cuenta is stored
        ' through ToString, so it is never null and every matching row is counted.
        If dtDetallePoliza.Compute("count(cuenta)", "NombreCta='NO EXISTE'") > 0 Then
            MsgBox("Imposible generar la Poliza cuando hay cuentas No Existentes, revice su informacion", MsgBoxStyle.Exclamation, "Informacion Incorrecta")
            Exit Sub
        End If

        ' The whole table is passed, with the company, the series text and the posting date. On
        ' return, element 0 is shown as the number of entries created, and element 1 equal to zero
        ' is taken as success.
        Poliza = SP_Genera_PolizaxMovto(dtDetallePoliza, Glb_Id_Empresa.Trim, txtSeriePoliza.Text.Trim, dpFechaPoliza.Value, "", "FACTURASDET", 1)

        If Poliza(1) = 0 Then
            MsgBox("Se Generaron " & Poliza(0) & "  Polizas en Captura Correctamente", vbInformation, "Generacion de Polizas")
            Me.Cursor = Cursors.Default
            Cmd_GrabarPoliza.Enabled = False
            ' Emptying the table after a successful post, and disabling the button, stops the same
            ' rows from being posted twice until the next refresh.
            dtDetallePoliza.Rows.Clear()
            Grid.DataSource = dtDetallePoliza
            Exit Sub
        Else
            MsgBox("La Poliza no pudo registrarse Correctamente, verifique informacion e intente nuevamente ", vbInformation, "Generacion de Polizas")
        End If

    End Sub

    ''' <summary>
    ''' The method runs for each painted cell, and the header row (index -1) is skipped. The whole
    ''' row is coloured first; the name, entry and debit and credit cells then get their own colours
    ''' over it.
    ''' </summary>
    Private Sub Grid_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles Grid.CellPainting
        If e.RowIndex >= 0 Then

            If Grid.Rows(e.RowIndex).Cells("ColMovimiento").Value.ToString.Trim.ToUpper = "TOTALES" Then
                Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Yellow
            Else
                ' The table row is read through the grid row's bound item, so sorting the grid
                ' keeps each row matched to its own data.
                Dim DebeFila As Object = CType(Grid.Rows(e.RowIndex).DataBoundItem, DataRowView)("Debe")
                ' The DBNull check comes first, because Debe is nullable and a null cannot be
                ' compared with zero.
                If Not IsDBNull(DebeFila) AndAlso DebeFila > 0 Then
                    Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Khaki
                Else
                    Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
                End If
            End If


            ' An empty account name or NO EXISTE marks the cell salmon, the same condition that
            ' the posting click refuses.
            If Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.Length <= 0 Or Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.ToUpper = "NO EXISTE" Then
                Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = Color.LightSalmon
            Else
                Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = Color.LightYellow
            End If

            ' A filled Poliza value is shown in green, and an empty one in salmon.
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
    ''' Leaving the end-date picker copies its value into the posting date, which can still be
    ''' changed afterwards.
    ''' </summary>
    Private Sub DpFechaFin_LostFocus(sender As Object, e As EventArgs) Handles DpFechaFin.LostFocus
        dpFechaPoliza.Value = DpFechaFin.Value
    End Sub

End Class
