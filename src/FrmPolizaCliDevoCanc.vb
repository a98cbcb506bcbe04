' Loads pre-poliza accounting rows for the logged company, one branch or all branches, and a date
' range through SP_GeneraPre_PolizaCliDevoscanceladas. It shows them in a bound grid with a
' TOTALES row and lets the user send the whole table to SP_Genera_PolizaxMovto. Control runs from
' cmdRefrescar to RellenaGrid, which fills dtDetallePoliza, sums Debe and Haber, and enables
' Cmd_GrabarPoliza only when rows exist and both sums match. Cmd_Poliza_Click then checks for
' unknown accounts, generates polizas and clears the table on success. The load handler must build
' the table schema before any refresh, and Grid_CellPainting colours rows and cells from the bound
' values.
Imports System.Data.SqlClient

Public Class FrmPolizaCliDevoCanc


    ''' <summary>
    ''' Clave and Cuenta are read by AgregaFila when it builds a grid row, so they must be set
    ''' before it is called.
    ''' </summary>
    Private Clave As String
    Private ValClave As String
    Private Cuenta As String
    Private Agrupar As String
    Private AutoNumSuc As String

    Private CuentaCcosto As String
    Private DebeHaberCcosto As String
    Private ValAnt As Boolean
    Private Sw_Pasa As Boolean
    ''' <summary>
    ''' OrdenCcosto goes into the last position of the rows AgregaFila adds in its non-HABER branch.
    ''' </summary>
    Private OrdenCcosto As Integer
    ''' <summary>
    ''' TotDebe and TotHaber are shared: RellenaGrid overwrites them with the table sums, while
    ''' Total_Poliza adds to whatever they already hold.
    ''' </summary>
    Private TotDebe As Decimal
    Private TotHaber As Decimal
    Private FechaSerieIni As DateTime
    Private FechaSerieFin As DateTime
    Private FolioAutomatico As String
    Private SerieAutomatica As Boolean

    ''' <summary>
    ''' Backs the grid and is the input to poliza generation; it holds the rows read plus one
    ''' TOTALES row.
    ''' </summary>
    Private dtDetallePoliza As New DataTable("DetallePoliza")

    'NUEVO 
    Private PolizaOk As Boolean
    ''' <summary>
    ''' RellenaGrid sets both flags True after the reader is consumed, and they form part of the
    ''' condition that enables saving.
    ''' </summary>
    Private PolizaHecha As Boolean




    ''' <summary>
    ''' Every column name here must exist in Grid; a missing one raises an error, the handler shows
    ''' it, and the styles after that line are not applied.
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

        'se le asigna el tipo y el tamaño de fuente al Grid
        Grid.DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Regular)
        ' These columns replace the grid-wide font with a bold one of the same face and size.
        Grid.Columns("ColDebe").DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Bold)
        Grid.Columns("ColHaber").DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Bold)
        Grid.Columns("ColCuentaCtb").DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Bold)
        Grid.Columns("ColNombreCuentaCtb").DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Bold)
        Grid.Columns("ColPoliza").DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Bold)


        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( FormateaGrid )")

    End Sub

    ''' <summary>
    ''' The table schema is created only here, before any refresh can fill it, and saving stays
    ''' disabled until RellenaGrid finds balanced rows.
    ''' </summary>
    Private Sub FrmPolizaCliDevoCanc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btnMostrar(cmdRefrescar)
        FormateaGrid()
        pubRellenarCboSucursales(Cbo_id_Sucursal, False, Glb_TipoSucursales_Contabilidad)
        ' Must run once only, because adding a column whose name already exists in a DataTable
        ' raises an error.
        CrearDtDetallePoliza()


        Cmd_GrabarPoliza.Enabled = False
        ' The dates are built from their parts, so they do not depend on the current culture. For
        ' month 6 the end date is day 30.
        DpFechaIni.Value = New Date(Now.Year, Now.Month, 1)
        DpFechaFin.Value = New Date(Now.Year, Now.Month, DateTime.DaysInMonth(Now.Year, Now.Month))

    End Sub
    ''' <summary>
    ''' The column order matters, because RellenaGrid adds its TOTALES row by position; the columns
    ''' marked AllowDBNull take Nothing there.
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

    ''' <summary>
    ''' BtnCancelar is True while the pointer is over the exit button and False once it leaves.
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
    ''' Reads the stored-procedure result into dtDetallePoliza, appends the totals row, binds the
    ''' grid, and decides whether the poliza can be saved.
    ''' </summary>
    Private Sub RellenaGrid()

        On Error GoTo L0
        Dim Rs As SqlDataReader
        Dim Renglon As DataRow
        Dim I As Integer
        Dim CtaxId_Sucursal As String


        If Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODAS" And Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODOS" Then
            CtaxId_Sucursal = Cbo_id_Sucursal.Text.Trim
        Else
            CtaxId_Sucursal = ""
        End If

        ' The start gets 00:00:00 and the end 23:59:59, so the whole last day of the range is
        ' included.
        Rs = SP_GeneraPre_PolizaCliDevoscanceladas(Glb_Id_Empresa.Trim, CtaxId_Sucursal.Trim, Format(DpFechaIni.Value, "yyyy/MM/dd") & " 00:00:00'",
                                              Format(DpFechaFin.Value, "yyyy/MM/dd") & " 23:59:59'")

        ' Removes earlier results, including the old TOTALES row, before new rows are read.
        dtDetallePoliza.Rows.Clear()


        While Rs.Read
            Renglon = dtDetallePoliza.NewRow


            Renglon("Movimiento") = Rs("Movimiento").ToString
            Renglon("Poliza") = Rs("Poliza").ToString
            Renglon("Empresa") = Rs("Empresa").ToString
            Renglon("Sucursal") = Rs("Sucursal").ToString
            ' Date and numeric fields are copied as raw values so DBNull stays null in the
            ' nullable columns, while text fields go through ToString and become "" when null.
            Renglon("Fecha") = Rs("Fecha")
            Renglon("Tipo") = Rs("Tipo").ToString
            Renglon("Folio") = Rs("Folio")
            Renglon("Cuenta") = Rs("Cuenta").ToString
            Renglon("NombreCta") = Rs("NombreCta").ToString
            Renglon("Debe") = Rs("Debe")
            Renglon("Haber") = Rs("Haber")
            Renglon("Articulo") = Rs("Articulo").ToString
            Renglon("Gastos") = Rs("Gastos")
            Renglon("Costo") = Rs("Costo")
            Renglon("Cantidad") = Rs("Cantidad")
            Renglon("Descripcion") = Rs("Descripcion").ToString
            Renglon("Agrupar") = Rs("Agrupar").ToString
            Renglon("Orden") = Rs("Orden").ToString
            Renglon("Concepto") = Rs("Concepto").ToString

            dtDetallePoliza.Rows.Add(Renglon)
            I = I + 1

            ' Maximum is kept one above Value so Value never exceeds it; after 3 rows Maximum is 4
            ' and Value is 3.
            Barra.Maximum = I + 1
            Barra.Value = I

        End While
        Rs.Close()

        'NUEVO 
        PolizaOk = True
        PolizaHecha = True

        Barra.Value = 0

        ' The sums are taken before the TOTALES row is added, so that row never counts toward its
        ' own totals.
        If dtDetallePoliza.Rows.Count > 0 Then
            TotDebe = dtDetallePoliza.Compute("sum(Debe)", "")
            TotHaber = dtDetallePoliza.Compute("sum(Haber)", "")
        Else
            TotDebe = 0
            TotHaber = 0
        End If

        Txt_Folio.Text = ""

        ' The values are given in column order from Movimiento to Agrupar, and Orden and Concepto
        ' stay null. This row remains in the table passed on for generation.
        dtDetallePoliza.Rows.Add("TOTALES", "", "", "", Nothing, "", Nothing, "", "", FormatNumber(TotDebe, 2), FormatNumber(TotHaber, 2), "", Nothing, Nothing, Nothing, "", "")

        Grid.DataSource = dtDetallePoliza

        Txt_TotDebe.Text = FormatNumber(TotDebe, 2)
        Txt_TotHaber.Text = FormatNumber(TotHaber, 2)

        Barra.Value = Barra.Maximum
        Me.Text = " ( " & I & " ) Asientos Contables "
        Me.Cursor = Cursors.Default

        ' Both flags were set True just above, so the row count and the balance decide. For
        ' example, 4 rows with Debe 1500.00 and Haber 1500.00 enable saving, while a Haber of
        ' 1499.99 disables it.
        If (I >= 1) And (TotDebe = TotHaber) And PolizaOk And PolizaHecha Then
            Cmd_GrabarPoliza.Enabled = True
            Cmd_GrabarPoliza.Focus()
        Else
            Cmd_GrabarPoliza.Enabled = False
        End If

        Exit Sub
L0:
        ' Closing a reader left open frees the connection for later commands; the handler also
        ' disables saving so an incomplete load cannot be posted.
        If Rs IsNot Nothing AndAlso Not Rs.IsClosed Then Rs.Close()
        Cmd_GrabarPoliza.Enabled = False
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( RellenaGrid )")

    End Sub

    ''' <summary>
    ''' Adds a row to an unbound grid by position, filling account data from Cuenta, Clave and
    ''' OrdenCcosto and amounts from the reader.
    ''' </summary>
    Private Sub AgregaFila(ByRef DataGrid As DataGridView, ByRef Rs As SqlDataReader, ByVal Tipo As String, ByRef NomCuenta As String, ByRef Orden As Integer)
        ' The comparison is trimmed and upper-cased, so "haber " also takes this branch. That
        ' branch puts Costo in the later of the two amount positions and "0" in the earlier.
        If Trim(UCase(Tipo)) = "HABER" Then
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
                              Trim(Orden)
                              )

        Else
            ' Here the account name is looked up with TraeNomCuentaCtb, CentroCosto replaces
            ' Clave, and Costo goes in the earlier amount position with "0" in the later.
            DataGrid.Rows.Add(Trim(Rs("Movimiento")),
                              Trim(Rs("Poliza")),
                              Trim(Rs("Id_Empresa")),
                              Trim(Rs("id_sucursal")),
                              Format(Rs("Fecha"), "dd/MM/yyyy"),
                              Trim(Rs("Tipo") & " " & Format(Rs("folio"), "000000")),
                              Cuenta,
                              TraeNomCuentaCtb(Glb_Id_Empresa, Cuenta),
                              Trim(Rs("CentroCosto")),
                              FormatNumber(Rs("Costo"), 2),
                              "0",
                              "",
                              FormatNumber(Rs("CostoNeto"), 2),
                              FormatNumber(Rs("Cantidad"), 2),
                              Trim(Rs("Nombre")),
                              Trim(OrdenCcosto)
                            )


        End If

    End Sub

    ''' <summary>
    ''' Adds one entry's Debe and Haber to the running totals, then writes the status, line count
    ''' and totals to the poliza's row in polizascaptura inside a transaction. It returns True only
    ''' after a commit.
    ''' </summary>
    Private Function Total_Poliza(ByVal Poliza As String, ByVal Debe As Decimal, ByVal Haber As Decimal, ByVal Renglon As Integer) As Boolean

        On Error GoTo L0
        Dim QryOfi As String
        Dim OfiTrans As SqlTransaction
        Dim Estatus As String
        Dim RegAfectados As Double

        Total_Poliza = False

        TotDebe = TotDebe + Debe
        TotHaber = TotHaber + Haber


        ' With TotDebe 100 and TotHaber 0, adding Debe 0 and Haber 100 makes both 100, so Estatus
        ' is AGREGAR and Cifra is 200.00.
        If TotDebe <> TotHaber Then
            Estatus = "DESCUADRE"
        Else
            Estatus = "AGREGAR"
        End If

        'ACTUALIZA LA CARATULA DE LA POLIZA

        QryOfi = ""
        QryOfi = QryOfi & " Estatus   = '" & Estatus & "', "
        QryOfi = QryOfi & " Renglones = '" & Renglon & "', "
        QryOfi = QryOfi & " Debe      = '" & FormatNumber(TotDebe, 2) & "', "
        QryOfi = QryOfi & " Haber     = '" & FormatNumber(TotHaber, 2) & "',"
        QryOfi = QryOfi & " Cifra     = '" & FormatNumber(TotDebe + TotHaber, 2) & "'"

        ' The update runs in its own transaction on the shared connection and must touch at least
        ' one row; otherwise it rolls back and the result stays False.
        OfiTrans = Glb_cnnServer.BeginTransaction

        RegAfectados = Modifica_TablaOFI("polizascaptura", QryOfi, "poliza = '" & Poliza & "'", OfiTrans, False)

        If RegAfectados <= 0 Then
            MsgBox("Error al modificar totales en tabla de Polizas en Captura ", MsgBoxStyle.Critical, "Poliza " & Poliza)
            OfiTrans.Rollback()
            Exit Function

        End If

        OfiTrans.Commit()

        Total_Poliza = True

        Exit Function
L0:
        ' A SqlTransaction loses its Connection after a commit or rollback, so the rollback runs
        ' only when the transaction is still pending.
        If OfiTrans IsNot Nothing AndAlso OfiTrans.Connection IsNot Nothing Then OfiTrans.Rollback()
        If OfiTrans IsNot Nothing Then OfiTrans.Dispose()
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error al actualizar la caratula de la poliza")
        Exit Function

    End Function

    ''' <summary>
    ''' Returns True only when the account exists for the company, Afectable is not "NO", and Baja
    ''' is "NO". On an error it shows the message and leaves the result unset.
    ''' </summary>
    Private Function ValidaCuenta(ByVal Id_Empresa As String, ByVal Cuenta As String)
        On Error GoTo L0
        Dim Qry As String
        Dim Rs As SqlDataReader
        Dim Cmd As SqlCommand

        Qry = "Select Afectable, Baja From CuentasCtb                   "
        Qry = Qry & " Where Id_Empresa = @Id_Empresa     "
        Qry = Qry & " And Id_cuentactb = @Id_CuentaCtb         "

        Cmd = New SqlCommand(Qry, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Id_Empresa))
        Cmd.Parameters.AddWithValue("@Id_CuentaCtb", Trim(Cuenta))
        Rs = Cmd.ExecuteReader

        ' No matching account gives False, and the reader is closed before returning.
        If Not Rs.HasRows Then
            Rs.Close()
            Rs = Nothing
            ValidaCuenta = False
            Exit Function
        End If

        Rs.Read()

        ValidaCuenta = True

        ' Both checks always run, so either one alone can turn the result False.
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
        Exit Function

    End Function

    ''' <summary>
    ''' Refills the branch list, selects the global branch, and lets a non-blank Txt_Id_Sucursal
    ''' take precedence over it.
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

    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The tab fills the form below FrameConsultas and the grid fills the tab, e.g. form 700 and
    ''' frame 120 give tab 540 and grid 500; any error while resizing is ignored.
    ''' </summary>
    Private Sub frmPolConsumo_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        On Error Resume Next

        SSTab.Height = (Me.Height - FrameConsultas.Height) - 40
        Grid.Height = (SSTab.Height - 40)

    End Sub

    ''' <summary>
    ''' Sends the whole dtDetallePoliza to SP_Genera_PolizaxMovto with the series and poliza date
    ''' the user entered.
    ''' </summary>
    Private Sub Cmd_Poliza_Click(sender As Object, e As EventArgs) Handles Cmd_GrabarPoliza.Click

        ' The TOTALES row counts among the grid rows, so generation needs more than two grid rows.
        If Grid.Rows.Count <= 2 Then
            MsgBox("No Se Encontraron Registros Para Generar La Poliza, Verifica", MsgBoxStyle.Critical, "Sin Registros")
            Exit Sub
        End If

        Dim resp As String()
        ReDim resp(4)

        ' Rows whose account name is NO EXISTE block generation; the TOTALES row has an empty name
        ' and is not counted.
        If dtDetallePoliza.Compute("count(cuenta)", "NombreCta='NO EXISTE'") > 0 Then
            MsgBox("Imposible generar la Poliza cuando hay cuentas No Existentes, revice su informacion", MsgBoxStyle.Exclamation, "Informacion Incorrecta")
            Exit Sub
        End If
        resp = SP_Genera_PolizaxMovto(dtDetallePoliza, Glb_Id_Empresa.Trim, txtSeriePoliza.Text.Trim, dpFechaPoliza.Value, "", "FACTURASDET", 2)

        ' resp(1) equal to 0 is read as success, and resp(0) is shown as the number of polizas
        ' generated.
        If resp(1) = 0 Then
            MsgBox("Se Generaron " & resp(0) & "  Polizas en Captura Correctamente", MsgBoxStyle.Information, "Generacion de Polizas")
            Me.Cursor = Cursors.Default

            Cmd_GrabarPoliza.Enabled = False
            ' The table is emptied and the button disabled, so nothing can be sent again until the
            ' next refresh enables it.
            dtDetallePoliza.Rows.Clear()
            Grid.DataSource = dtDetallePoliza
        Else
            MsgBox("La Poliza no pudo registrarse Correctamente, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Generacion de Polizas")
        End If

    End Sub

    ''' <summary>
    ''' Colours each row and several cells from their current values every time a cell is painted;
    ''' header rows, whose index is negative, are skipped.
    ''' </summary>
    Private Sub Grid_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles Grid.CellPainting
        If e.RowIndex < 0 Then Exit Sub

        ' The totals row is recognised by the text in its Movimiento cell.
        If Grid.Rows(e.RowIndex).Cells("ColMovimiento").Value.ToString.Trim.ToUpper = "TOTALES" Then
            Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Yellow
        Else
            ' Reads Debe from the row bound to this grid row, so sorting the grid does not affect
            ' it. The TOTALES row never reaches this line.
            Dim DebeFila As Object = CType(Grid.Rows(e.RowIndex).DataBoundItem, DataRowView)("Debe")
            If Not IsDBNull(DebeFila) AndAlso DebeFila > 0 Then
                Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Khaki
            Else
                Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            End If
        End If

        ' An empty name or NO EXISTE is highlighted, matching the check that blocks generation.
        If Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.Length() <= 0 Or Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.ToUpper = "NO EXISTE" Then
            Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = Color.LightSalmon
        Else
            Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = Color.LightYellow
        End If

        ' A filled poliza cell is shown green, and an empty one salmon.
        If Grid.Rows(e.RowIndex).Cells("ColPoliza").Value.ToString.Trim.Length() > 0 Then
            Grid.Rows(e.RowIndex).Cells("ColPoliza").Style.BackColor = Color.LawnGreen
        Else
            Grid.Rows(e.RowIndex).Cells("ColPoliza").Style.BackColor = Color.LightSalmon
        End If
        ' The Debe and Haber cells are always coloured, which overrides the row colour chosen
        ' above.
        Grid.Rows(e.RowIndex).Cells("ColDebe").Style.BackColor = Color.LightGreen
        Grid.Rows(e.RowIndex).Cells("ColHaber").Style.BackColor = Color.LightSalmon

    End Sub

    ''' <summary>
    ''' The poliza date follows the end of the period whenever the end date loses focus, and the
    ''' user can change it afterwards.
    ''' </summary>
    Private Sub DpFechaFin_LostFocus(sender As Object, e As EventArgs) Handles DpFechaFin.LostFocus
        dpFechaPoliza.Value = DpFechaFin.Value
    End Sub

End Class
