' Builds a preview of the accounting entries for inventory returns of one company over a date
' range and then posts them as policies in capture. RellenaGrid calls
' SP_GeneraPre_PolizaDevoluciones, copies each returned row into the form-level table
' dtDetallePoliza, appends a TOTALES row and binds the table to Grid. Cmd_GrabarPoliza is enabled
' only when the debit and credit totals match. Its click handler hands the same table to
' SP_Genera_PolizaxMovto. Grid_CellPainting colours rows and cells from the values in that table,
' and the debit and credit totals are kept in the shared fields TotDebe and TotHaber.
Imports System.Data.SqlClient

Public Class FrmPolizasAlmDevos
    ''' <summary>
    ''' Read by AgregaFila, which writes it into the grid row it adds on the credit side.
    ''' </summary>
    Private Clave As String                         'Articulo
    Private ValClave As String
    ''' <summary>
    ''' Account written into every row that AgregaFila adds; on the debit side its name is also
    ''' looked up from it.
    ''' </summary>
    Private Cuenta As String                       'Cuenta_troquel
    Private Agrupar As String
    '............................. Inventarios.................................
    Private AutoNumSuc As String
    '--------------------------------------------

    '------------------------ Centros de Costos -------------------------------
    Private CuentaCcosto As String
    Private DebeHaberCcosto As String
    '.....................................................................
    Private ValAnt As Boolean
    Private Sw_Pasa As Boolean
    ''' <summary>
    ''' Order value that AgregaFila writes on debit rows, in place of its Orden argument.
    ''' </summary>
    Private OrdenCcosto As Integer
    '.....................................................................
    Private TotDebe As Decimal
    Private TotHaber As Decimal
    Private FechaSerieIni As Date
    Private FechaSerieFin As Date

    Private FolioAutomatico As String
    Private SerieAutomatica As Boolean
    ''' <summary>
    ''' Holds the loaded entries plus one TOTALES row at the end. It is the Grid data source and is
    ''' also the input for posting, so the schema built in CrearDtDetallePoliza must exist before
    ''' anything is added.
    ''' </summary>
    Private dtDetallePoliza As DataTable = New DataTable("DetallePoliza")
    ''' <summary>
    ''' RellenaGrid sets both flags only after the reader has been fully read. The grabar button
    ''' also depends on them.
    ''' </summary>
    Private PolizaOk As Boolean
    Private PolizaHecha As Boolean

    ''' <summary>
    ''' Sets alignment, colours and fonts by column name. A missing column name jumps to the error
    ''' handler, which skips the remaining settings.
    ''' </summary>
    Private Sub FormateaGrid()
        On Error GoTo Errsub

        Grid.Columns("ColMovimiento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColOrden").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColGastos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Grid.Columns("ColAgrupar").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' This overrides the centre alignment set for ColOrden above, so Orden is shown left
        ' aligned.
        Grid.Columns("ColOrden").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        Grid.Columns("ColCuentaCtb").DefaultCellStyle.BackColor = Color.LightYellow
        Grid.Columns("ColNombreCuentaCtb").DefaultCellStyle.BackColor = Color.LightYellow

        Grid.Columns("ColFecha").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColCosto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColCantidad").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColArticulo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        '---- Tipo Letra
        Grid.DefaultCellStyle.Font = New Font("Calibri", 8.25!, FontStyle.Regular)

        Grid.Columns("ColDebe").DefaultCellStyle.Font = New Font("Calibri", 8.25!, FontStyle.Bold)
        Grid.Columns("ColHaber").DefaultCellStyle.Font = New Font("Calibri", 8.25!, FontStyle.Bold)
        Grid.Columns("ColCuentaCtb").DefaultCellStyle.Font = New Font("Calibri", 8.25!, FontStyle.Bold)
        Grid.Columns("ColNombreCuentaCtb").DefaultCellStyle.Font = New Font("Calibri", 8.25!, FontStyle.Bold)
        Grid.Columns("ColPoliza").DefaultCellStyle.Font = New Font("Calibri", 8.25!, FontStyle.Bold)

        Exit Sub

Errsub:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( FormateaGrid )")
    End Sub
    Private Sub FrmPolizasAlmDevos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        FormateaGrid()

        ' Fills the branch combo and builds the table columns once per form. Running
        ' CrearDtDetallePoliza a second time on the same table would fail because the column names
        ' already exist.
        Call pubRellenarCboSucursales(Cbo_id_Sucursal, False, Glb_TipoSucursales_Contabilidad)
        CrearDtDetallePoliza()
        ' Kept disabled until RellenaGrid loads a balanced set of entries.
        Cmd_GrabarPoliza.Enabled = False

        ' These dates are built from their parts, so they do not depend on the current culture.
        ' DaysInMonth gives the last day, for example 29 for February in a leap year.
        DpFechaIni.Value = New Date(Now.Year, Now.Month, 1)
        DpFechaFin.Value = New Date(Now.Year, Now.Month, DateTime.DaysInMonth(Now.Year, Now.Month))
    End Sub

    ''' <summary>
    ''' Column order matters because RellenaGrid adds the TOTALES row by position. TOTALES lands in
    ''' Movimiento (index 0), and the two formatted sums land in Debe and Haber (indexes 9 and 10).
    ''' </summary>
    Sub CrearDtDetallePoliza()
        dtDetallePoliza.Columns.Add("Movimiento", GetType(String))          'ColMovimiento
        dtDetallePoliza.Columns.Add("Poliza", GetType(String))              'ColPoliza
        dtDetallePoliza.Columns.Add("Empresa", GetType(String))              'ColEmpresa
        dtDetallePoliza.Columns.Add("Sucursal", GetType(String))              'ColSucursal
        dtDetallePoliza.Columns.Add("Fecha", GetType(Date)).AllowDBNull = True    'ColFecha
        dtDetallePoliza.Columns.Add("Tipo", GetType(String))              'ColTipo
        dtDetallePoliza.Columns.Add("Folio", GetType(Decimal)).AllowDBNull = True 'ColFolio
        dtDetallePoliza.Columns.Add("Cuenta", GetType(String))              'ColCuentaCtb
        dtDetallePoliza.Columns.Add("NombreCta", GetType(String))              'ColNombreCuentaCtb
        dtDetallePoliza.Columns.Add("Debe", GetType(Decimal)).AllowDBNull = True 'ColDebe
        dtDetallePoliza.Columns.Add("Haber", GetType(Decimal)).AllowDBNull = True 'ColHaber
        dtDetallePoliza.Columns.Add("Articulo", GetType(String))              'ColArticulo
        dtDetallePoliza.Columns.Add("Gastos", GetType(Decimal)).AllowDBNull = True 'ColGastos
        dtDetallePoliza.Columns.Add("Costo", GetType(Decimal)).AllowDBNull = True 'ColCosto
        dtDetallePoliza.Columns.Add("Cantidad", GetType(Decimal)).AllowDBNull = True 'ColCantidad
        dtDetallePoliza.Columns.Add("Descripcion", GetType(String))              'ColDescripcion
        dtDetallePoliza.Columns.Add("Agrupar", GetType(String))              'ColAgrupar
        dtDetallePoliza.Columns.Add("Orden", GetType(String))              'ColOrden
        dtDetallePoliza.Columns.Add("Concepto", GetType(String))              'ColConcepto
    End Sub
    Private Sub Cmd_Reporte_Click()
    End Sub

    Private Sub Cmd_Resumen_Click()

    End Sub

    ''' <summary>
    ''' The three mouse handlers set BtnCancelar to True while the pointer is over cmdSalir and back
    ''' to False when it leaves.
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
    ''' Reloads the preview from the database, recomputes the totals and decides whether posting is
    ''' allowed. Data flows from the stored procedure reader into dtDetallePoliza and then to Grid.
    ''' </summary>
    Private Sub RellenaGrid()
        Dim Renglon As Integer
        On Error GoTo HayError
        Dim Rs_PreEntrada As SqlDataReader
        Dim DrDetallePoliza As DataRow

        Dim SmSeriePoliza As String

        If Cbo_id_Sucursal.Text.Trim().Trim().ToUpper() <> "TODAS" And Cbo_id_Sucursal.Text.Trim().Trim().ToUpper() <> "TODOS" Then
            SmSeriePoliza = Cbo_id_Sucursal.Text.Trim()
        Else
            SmSeriePoliza = ""
        End If

        ' The start date gets 00:00:00 and the end date gets 23:59:59, so both whole days are
        ' included in the range.
        Rs_PreEntrada = SP_GeneraPre_PolizaDevoluciones(Glb_Id_Empresa.Trim(), SmSeriePoliza.Trim(), Format(DpFechaIni.Value, "yyyy/MM/dd") & " 00:00:00'", Format(DpFechaFin.Value, "yyyy/MM/dd") & " 23:59:59'")

        ' Clears the previous preview, including its TOTALES row, before the new rows are read.
        dtDetallePoliza.Rows.Clear()

        While Rs_PreEntrada.Read()

            DrDetallePoliza = dtDetallePoliza.NewRow

            DrDetallePoliza("Movimiento") = Rs_PreEntrada("Movimiento").ToString
            DrDetallePoliza("Poliza") = Rs_PreEntrada("Poliza").ToString
            DrDetallePoliza("Empresa") = Rs_PreEntrada("Empresa").ToString
            DrDetallePoliza("Sucursal") = Rs_PreEntrada("Sucursal").ToString
            DrDetallePoliza("Fecha") = Rs_PreEntrada("Fecha")
            DrDetallePoliza("Tipo") = Rs_PreEntrada("Tipo").ToString
            DrDetallePoliza("Folio") = Rs_PreEntrada("Folio")
            DrDetallePoliza("Cuenta") = Rs_PreEntrada("Cuenta").ToString
            DrDetallePoliza("NombreCta") = Rs_PreEntrada("NombreCta").ToString
            DrDetallePoliza("Debe") = Rs_PreEntrada("Debe")
            DrDetallePoliza("Haber") = Rs_PreEntrada("Haber")
            DrDetallePoliza("Articulo") = Rs_PreEntrada("Articulo").ToString
            DrDetallePoliza("Gastos") = Rs_PreEntrada("Gastos")
            DrDetallePoliza("Costo") = Rs_PreEntrada("Costo")
            DrDetallePoliza("Cantidad") = Rs_PreEntrada("Cantidad")
            DrDetallePoliza("Descripcion") = Rs_PreEntrada("Descripcion").ToString
            DrDetallePoliza("Agrupar") = Rs_PreEntrada("Agrupar").ToString
            DrDetallePoliza("Orden") = Rs_PreEntrada("Orden").ToString
            DrDetallePoliza("Concepto") = Rs_PreEntrada("Concepto").ToString

            dtDetallePoliza.Rows.Add(DrDetallePoliza)

            ' Maximum is always kept one above Value so that assigning Value never exceeds the
            ' range. For example, after 3 rows Maximum is 4 and Value is 3.
            Renglon = Renglon + 1
            Barra.Maximum = Renglon + 1
            Barra.Value = Renglon

        End While
        Rs_PreEntrada.Close()

        PolizaOk = True
        PolizaHecha = True

        Barra.Value = 0

        ' Compute returns DBNull for a sum over an empty table, and DBNull cannot be stored in a
        ' Decimal, so an empty result is set to zero explicitly.
        If dtDetallePoliza.Rows.Count > 0 Then
            TotDebe = dtDetallePoliza.Compute("sum(Debe)", "")
            TotHaber = dtDetallePoliza.Compute("sum(Haber)", "")
        Else
            TotDebe = 0
            TotHaber = 0
        End If

        Txt_Folio.Text = ""

        ' Added after the sums are computed, so the totals row is not counted in them. The
        ' formatted text such as 1,500.00 is converted back into the Decimal Debe and Haber
        ' columns.
        dtDetallePoliza.Rows.Add("TOTALES", "", "", "", Nothing, "", Nothing, "", "", FormatNumber(TotDebe, 2), FormatNumber(TotHaber, 2), "", Nothing, Nothing, Nothing, "", "")

        Grid.DataSource = dtDetallePoliza
        Txt_TotDebe.Text = FormatNumber(TotDebe, 2)
        Txt_TotHaber.Text = FormatNumber(TotHaber, 2)
        Barra.Value = Barra.Maximum
        Me.Text = " ( " & Renglon & " ) Asientos Contables "
        Me.Cursor = Cursors.Default
        ' Posting is allowed only when at least one row came back and debits equal credits. For
        ' example, Debe 1500.00 and Haber 1500.00 enables the button, while 1500.00 against
        ' 1499.99 keeps it disabled.
        If Renglon >= 1 And TotDebe = TotHaber And PolizaOk = True And PolizaHecha = True Then
            Cmd_GrabarPoliza.Enabled = True
            Cmd_GrabarPoliza.Focus()
        Else
            Cmd_GrabarPoliza.Enabled = False
        End If

        Exit Sub

HayError:
        Me.Cursor = Cursors.Default
        ' Closes the reader if it is still open, so the shared connection is not left with a
        ' pending reader after a failure.
        If Rs_PreEntrada IsNot Nothing AndAlso Not Rs_PreEntrada.IsClosed Then Rs_PreEntrada.Close()
        Cmd_GrabarPoliza.Enabled = False
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( RellenaGrid )")
    End Sub

    ''' <summary>
    ''' Adds an unbound row straight to the given grid. The Tipo text decides the layout. HABER puts
    ''' Clave, then 0, then Costo, and takes the name from NomCuenta. Any other value puts the cost
    ''' centre, then Costo, then 0, and looks the account name up through TraeNomCuentaCtb using the
    ''' Cuenta field.
    ''' </summary>
    Private Sub AgregaFila(ByRef DataGrid As DataGridView, ByRef Rs As SqlDataReader, Tipo As String, ByRef NomCuenta As String, ByRef Orden As Integer)
        If Trim(UCase(Tipo)) = "HABER" Then
            DataGrid.Rows.Add(Trim(Rs!Movimiento), Trim(Rs!Poliza),
                              Trim(Rs!Id_Empresa),
                                 Trim(Rs!Id_Sucursal),
                                 Format(Rs!Fecha, "dd/MM/yyyy"),
                                 Trim(Rs!Tipo & " " & Format(Rs!folio, "000000")),
                                 Cuenta,
                                 Trim(NomCuenta),
                                 Trim(Clave),
                                 "0",
                                 FormatNumber(Rs!Costo, 2),
                                 Trim(Rs!Articulo),
                                 FormatNumber(Rs!CostoNeto, 2),
                                 FormatNumber(Rs!Cantidad, 2),
                                 Trim(Rs!Nombre),
                                 Trim(Orden))
        Else
            DataGrid.Rows.Add(Trim(Rs!Movimiento), Trim(Rs!Poliza),
                                 Trim(Rs!Id_Empresa),
                                 Trim(Rs!id_sucursal),
                                 Format(Rs!Fecha, "dd/MM/yyyy"),
                                 Trim(Rs!Tipo & " " & Format(Rs!folio, "000000")),
                                 Cuenta,
                                 TraeNomCuentaCtb(Glb_Id_Empresa, Cuenta),
                                 Trim(Rs!CentroCosto),
                                 FormatNumber(Rs!Costo, 2),
                                 "0",
                                 "",
                                 FormatNumber(Rs!CostoNeto, 2),
                                 FormatNumber(Rs!Cantidad, 2),
                                 Trim(Rs!Nombre), Trim(OrdenCcosto))
        End If
    End Sub

    ''' <summary>
    ''' Adds the given amounts to the running totals and writes status, row count, totals and their
    ''' sum to the polizascaptura row of that policy inside its own transaction. It returns True
    ''' only after the commit, and False when no row was modified or an error occurred.
    ''' </summary>
    Private Function Total_Poliza(Poliza As String, Debe As Decimal, Haber As Decimal, Renglon As Integer) As Boolean
        On Error GoTo HayError
        Dim Fm_Sql As String
        Dim Valor_Estatus As String
        Dim cnn_Transac As SqlTransaction

        Total_Poliza = False

        TotDebe = TotDebe + Debe
        TotHaber = TotHaber + Haber

        ' For example, a total debit of 100 against a total credit of 60 gives DESCUADRE with
        ' Cifra 160.00. Equal totals give AGREGAR.
        If TotDebe <> TotHaber Then
            Valor_Estatus = "DESCUADRE"
        Else
            Valor_Estatus = "AGREGAR"
        End If

        Fm_Sql = ""
        Fm_Sql = Fm_Sql & " Estatus   = '" & Valor_Estatus & "', "
        Fm_Sql = Fm_Sql & " Renglones = '" & Renglon & "', "
        Fm_Sql = Fm_Sql & " Debe      = '" & FormatNumber(TotDebe, 2) & "', "
        Fm_Sql = Fm_Sql & " Haber     = '" & FormatNumber(TotHaber, 2) & "',"
        Fm_Sql = Fm_Sql & " Cifra     = '" & FormatNumber(TotDebe + TotHaber, 2) & "'"

        cnn_Transac = Glb_cnnServer.BeginTransaction

        ' Single quotes in the policy key are doubled before being placed in the WHERE text.
        If Modifica_TablaOFI("polizascaptura", Fm_Sql, ("poliza = '" & Replace(Poliza, "'", "''") & "'"), cnn_Transac, False) <= 0 Then
            MsgBox("Error al modificar totales en tabla de Polizas en Captura ", MsgBoxStyle.Critical, "Poliza " & Poliza)
            cnn_Transac.Rollback()
            Exit Function
        End If

        cnn_Transac.Commit()

        Return True

HayError:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error al actualizar la caratula de la poliza")
    End Function

    ''' <summary>
    ''' Looks the account up by company and account number through a parameterised query. It returns
    ''' False when the account is not found or when Afectable is NO.
    ''' </summary>
    Private Function ValidaCuenta(Id_Empresa As String, Cuenta As String)
        On Error GoTo HayError
        Dim Sp_Cuenta As String
        Dim Cmdgrid As SqlCommand
        Dim Rs As SqlDataReader

        Sp_Cuenta = "Select Afectable, Baja From CuentasCtb                   "
        Sp_Cuenta = Sp_Cuenta & " Where Id_Empresa = @Id_Empresa     "
        Sp_Cuenta = Sp_Cuenta & " And Id_cuentactb = @Id_cuentactb         "

        Cmdgrid = New SqlCommand(Sp_Cuenta, Glb_cnnServer)
        Cmdgrid.Parameters.AddWithValue("@Id_Empresa", Trim(Id_Empresa))
        Cmdgrid.Parameters.AddWithValue("@Id_cuentactb", Trim(Cuenta))
        Rs = Cmdgrid.ExecuteReader()

        If Rs.HasRows = False Then
            Rs.Close()
            Rs = Nothing
            Return False
        End If

        Rs.Read()

        If Trim(UCase(Rs!Afectable)) = "NO" Then
            Rs.Close()
            Return False
        End If

        If Trim(UCase(Rs!BAJA)) = "NO" Then
            ValidaCuenta = False
        End If

        Rs.Close()
        Rs = Nothing

        Return True

HayError:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( ValidaCuenta )")
    End Function

    ''' <summary>
    ''' Refills the branch combo and stops if it is empty. Otherwise it selects the global branch,
    ''' unless Txt_Id_Sucursal holds a non-blank value, which takes precedence.
    ''' </summary>
    Private Sub Cbo_Id_Empresa_LostFocus(sender As Object, e As EventArgs)

        Call pubRellenarCboSucursales(Cbo_id_Sucursal, False, Glb_TipoSucursales_Contabilidad)
        If Cbo_id_Sucursal.Items.Count <= 0 Then Exit Sub

        Cbo_id_Sucursal.Text = Trim(Glb_Id_Sucursal)
        If Trim(Txt_Id_Sucursal.Text) <> "" Then
            Cbo_id_Sucursal.Text = Trim(Txt_Id_Sucursal.Text)
        End If
    End Sub

    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        Call RellenaGrid()
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Close()
    End Sub

    ''' <summary>
    ''' Errors are ignored here, for example heights that become invalid when the form is made very
    ''' small. The tab keeps 40 pixels below the filter frame, and the grid keeps 40 pixels inside
    ''' the tab.
    ''' </summary>
    Private Sub frmPolConsumo_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        SSTab.Height = Me.Height - FrameConsultas.Height - 40
        Grid.Height = SSTab.Height - 40
    End Sub

    Private Sub Cmd_Poliza_Click(sender As Object, e As EventArgs) Handles Cmd_GrabarPoliza.Click
        ' The bound table always ends with the TOTALES row, so this count is used to require entry
        ' rows beyond it before posting.
        If Grid.Rows.Count <= 2 Then
            MsgBox("No Se Encontraron Registros Para Generar La Poliza, Verifica", MsgBoxStyle.Critical, "Sin Registros")
            Exit Sub
        End If

        Dim RetornaFolioSerie(4) As String

        ' Blocks posting while any row has an account name of NO EXISTE, the same rows that
        ' Grid_CellPainting marks in salmon.
        If dtDetallePoliza.Compute("count(cuenta)", "NombreCta='NO EXISTE'") > 0 Then

            MsgBox("Imposible generar la Poliza cuando hay cuentas No Existentes, revice su informacion", MsgBoxStyle.Exclamation, "Informacion Incorrecta")
            Exit Sub
        End If

        RetornaFolioSerie = SP_Genera_PolizaxMovto(dtDetallePoliza, Glb_Id_Empresa.Trim, Me.txtSeriePoliza.Text.Trim, dpFechaPoliza.Value, "", "MOVTOSINVENTDET", 1)
        ' Element 1 equal to 0 is treated as success, and element 0 is then reported as the number
        ' of policies created.
        If RetornaFolioSerie(1) = 0 Then
            MsgBox("Se Generaron " & RetornaFolioSerie(0) & "  Polizas en Captura Correctamente", MsgBoxStyle.Information, "Generacion de Polizas")
            Me.Cursor = Cursors.Default
            ' After a successful post the button is disabled and the preview is emptied, so the
            ' same entries cannot be sent twice without a reload.
            Cmd_GrabarPoliza.Enabled = False
            dtDetallePoliza.Rows.Clear()
            Grid.DataSource = dtDetallePoliza
        Else
            MsgBox("La Poliza no pudo registrarse Correctamente, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Generacion de Polizas")
        End If

    End Sub

    ''' <summary>
    ''' Colours each data row as it is painted. The TOTALES row is yellow, rows with a positive Debe
    ''' are khaki, and all others are white. Individual cells then mark missing account names and
    ''' missing policy numbers.
    ''' </summary>
    Private Sub Grid_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles Grid.CellPainting
        If e.RowIndex >= 0 Then
            If Grid.Rows(e.RowIndex).Cells("ColMovimiento").Value.ToString.Trim.ToUpper = "TOTALES" Then
                Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Yellow
            ElseIf Not IsDBNull(CType(Grid.Rows(e.RowIndex).DataBoundItem, DataRowView)("Debe")) AndAlso CType(Grid.Rows(e.RowIndex).DataBoundItem, DataRowView)("Debe") > 0 Then
                Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Khaki
            Else
                Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            End If

            ' An empty name and NO EXISTE are both shown in salmon.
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
    ''' Copies the end date into the policy date whenever the end date picker loses focus. A policy
    ''' date typed earlier is replaced.
    ''' </summary>
    Private Sub DpFechaFin_LostFocus(sender As Object, e As EventArgs) Handles DpFechaFin.LostFocus
        dpFechaPoliza.Value = DpFechaFin.Value
    End Sub
End Class
