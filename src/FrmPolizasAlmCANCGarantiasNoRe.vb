' Loads proposed journal lines for the current company, the chosen branch and a date range, and
' shows them in a grid with a closing TOTALES row. Posting is allowed only when debits equal
' credits, and it then turns those lines into policies. The Load handler creates the grid format,
' the schema of dtDetallePoliza and the default dates. RellenaGrid fills that table, binds it to
' the grid and enables the save button only for a balanced result. Cmd_Poliza_Click rejects lines
' whose account name reads NO EXISTE, hands the whole table to SP_Genera_PolizaxMovto and clears
' it on success. TotDebe and TotHaber are form state written both by RellenaGrid and by
' Total_Poliza.
Imports System.Data
Imports System.Data.SqlClient
#If Not PocketPC Then
Imports System.Drawing
Imports System.Windows.Forms
#End If

Public Class FrmPolizasAlmCANCGarantiasNoRe

#Region "Declaraciones Globales"
    ''' <summary>
    ''' Clave and Cuenta are read by AgregaFila for the account and key columns of credit rows; this
    ''' file never assigns them.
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
    ''' AgregaFila writes this value into the debit rows' order column instead of its own Orden
    ''' argument.
    ''' </summary>
    Dim OrdenCcosto As Integer
    ''' <summary>
    ''' Running totals: RellenaGrid resets them from the table, while Total_Poliza adds to them on
    ''' every call.
    ''' </summary>
    Dim TotDebe As Decimal
    Dim TotHaber As Decimal

    Dim FechaSerieIni As Date
    Dim FechaSerieFin As Date

    Dim FolioAutomatico As String
    Dim SerieAutomatica As Boolean

    ''' <summary>
    ''' Column order matters: the TOTALES row added in RellenaGrid fills columns by position.
    ''' </summary>
    Dim dtDetallePoliza As New DataTable("DetallePoliza")

    ''' <summary>
    ''' Both flags are set together in RellenaGrid just before the save button check reads them.
    ''' </summary>
    Dim PolizaOk As Boolean
    Dim PolizaHecha As Boolean

#End Region

#Region "Procedimientos al Inicio"
    ''' <summary>
    ''' Uses column names from the designer; an unknown column name throws and lands in the error
    ''' message box, which stops the remaining styling.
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

        Grid.DefaultCellStyle.Font = New Drawing.Font("Calibri", 8.25, FontStyle.Regular)
        Grid.Columns("ColDebe").DefaultCellStyle.Font = New Drawing.Font("Calibri", 8.25, FontStyle.Bold)
        Grid.Columns("ColHaber").DefaultCellStyle.Font = New Drawing.Font("Calibri", 8.25, FontStyle.Bold)
        Grid.Columns("ColCuentaCtb").DefaultCellStyle.Font = New Drawing.Font("Calibri", 8.25, FontStyle.Bold)
        Grid.Columns("ColNombreCuentaCtb").DefaultCellStyle.Font = New Drawing.Font("Calibri", 8.25, FontStyle.Bold)

        Grid.Columns("ColPoliza").DefaultCellStyle.Font = New Drawing.Font("Calibri", 8.25, FontStyle.Bold)

        Exit Sub

L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( FormateaGrid )")
    End Sub

    ''' <summary>
    ''' Order matters: the grid is styled first, then branches are loaded, then the table schema is
    ''' created once. The save button stays off until a refresh produces balanced totals.
    ''' </summary>
    Private Sub FrmPolizasAlmGarantiasNoRe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FormateaGrid()
        pubRellenarCboSucursales(Cbo_id_Sucursal, False, Glb_TipoSucursales_Contabilidad)

        CrearDtDetallePoliza()

        Cmd_GrabarPoliza.Enabled = False

        ' The date is built from its parts, so it does not depend on the current culture.
        DpFechaIni.Value = New Date(Now.Year, Now.Month, 1)

        ' Last day of the current month, e.g. February 2024 gives 29.
        DpFechaFin.Value = New Date(Now.Year, Now.Month, System.DateTime.DaysInMonth(Now.Year, Now.Month))

    End Sub
#End Region

    ''' <summary>
    ''' Adding a column name that already exists throws, so this must run once per form instance;
    ''' Load does that. Folio, Fecha and the amount columns accept DBNull so NULL values from the
    ''' reader can be stored.
    ''' </summary>
    Public Sub CrearDtDetallePoliza()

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
    ''' BtnCancelar is true while the pointer is over the exit button and false once it leaves.
    ''' </summary>
    Private Sub CmdSalir_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.MouseEnter
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.MouseLeave
        BtnCancelar = False
    End Sub

    ''' <summary>
    ''' Fills dtDetallePoliza from the generation procedure, appends a totals row, binds the grid
    ''' and decides whether posting is allowed. Any failure jumps to L0, which closes the reader and
    ''' disables posting.
    ''' </summary>
    Private Sub RellenaGrid()

        Dim I As Integer

        On Error GoTo L0

        Me.Cursor = Cursors.WaitCursor

        Barra.Value = 0

        Dim Rs As SqlDataReader
        Dim dtRow As DataRow
        Dim SucursalPol As String

        If Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODAS" And Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODOS" Then

            SucursalPol = Cbo_id_Sucursal.Text.Trim

        Else

            SucursalPol = ""

        End If

        'Generar Polizas
        Rs = SP_GeneraPre_PolizaCancelaGarantiasNoRee(Glb_Id_Empresa.Trim,
                                                 SucursalPol.Trim,
                                                 Format(DpFechaIni.Value, "yyyy/MM/dd") & " 00:00:00'",
                                                 Format(DpFechaFin.Value, "yyyy/MM/dd") & " 23:59:59'")

        ' Earlier results, including a previous TOTALES row, are dropped before reading.
        dtDetallePoliza.Rows.Clear()

        ' Text fields go through ToString, so NULL becomes an empty string.
        Do While Rs.Read = True

            dtRow = dtDetallePoliza.NewRow

            dtRow("Movimiento") = Rs("Movimiento").ToString()
            dtRow("Poliza") = Rs("Poliza").ToString()

            dtRow("Empresa") = Rs("Empresa").ToString()
            dtRow("Sucursal") = Rs("Sucursal").ToString()
            dtRow("Fecha") = Rs("Fecha")
            dtRow("Tipo") = Rs("Tipo").ToString()

            ' Numeric fields are assigned as read, so a NULL stays DBNull, which the Decimal
            ' columns allow.
            dtRow("Folio") = Rs("Folio")

            dtRow("Cuenta") = Rs("Cuenta").ToString()
            dtRow("NombreCta") = Rs("NombreCta").ToString()

            dtRow("Debe") = Rs("Debe")
            dtRow("Haber") = Rs("Haber")

            dtRow("Articulo") = Rs("Articulo").ToString()

            dtRow("Gastos") = Rs("Gastos")
            dtRow("Costo") = Rs("Costo")
            dtRow("Cantidad") = Rs("Cantidad")

            dtRow("Descripcion") = Rs("Descripcion").ToString()
            dtRow("Agrupar") = Rs("Agrupar").ToString()

            dtRow("Orden") = Rs("Orden").ToString()
            dtRow("Concepto") = Rs("Concepto").ToString()

            dtDetallePoliza.Rows.Add(dtRow)

            ' Maximum is kept one above the count so Value never exceeds it, e.g. after 3 rows
            ' Maximum is 4 and Value is 3.
            I = I + 1

            Barra.Maximum = I + 1
            Barra.Value = I

        Loop

        Rs.Close()

        PolizaOk = True
        PolizaHecha = True

        Barra.Value = 0

        ' Compute sums only the data rows here, because the TOTALES row is added afterwards. With
        ' no rows both totals are zero.
        If dtDetallePoliza.Rows.Count > 0 Then
            'Totales
            TotDebe = dtDetallePoliza.Compute("sum(Debe)", "")
            TotHaber = dtDetallePoliza.Compute("sum(Haber)", "")
        Else
            TotDebe = 0
            TotHaber = 0
        End If

        ' Clears any folio left over from an earlier run.
        Txt_Folio.Text = ""

        ' The 17 values fill the first 17 columns in order, so the formatted totals land in Debe
        ' and Haber. Orden and Concepto are left unset.
        dtDetallePoliza.Rows.Add("TOTALES", "", "", "", Nothing, "", Nothing, "", "", FormatNumber(TotDebe, 2), FormatNumber(TotHaber, 2), "", Nothing, Nothing, Nothing, "", "")

        Grid.DataSource = dtDetallePoliza

        Txt_TotDebe.Text = FormatNumber(TotDebe, 2)
        Txt_TotHaber.Text = FormatNumber(TotHaber, 2)

        Barra.Value = Barra.Maximum

        Me.Text = " ( " & I & " ) Asientos Contables "

        Me.Cursor = Cursors.Default

        ' The flags were set just above, so the outcome rests on having at least one row and exact
        ' equality, e.g. 1500.00 against 1500.00 enables the button and 1500.00 against 1499.99
        ' disables it.
        If I >= 1 And TotDebe = TotHaber And PolizaOk And PolizaHecha Then
            Cmd_GrabarPoliza.Enabled = True
            Cmd_GrabarPoliza.Focus()

        Else
            Cmd_GrabarPoliza.Enabled = False

        End If

        Me.Cursor = Cursors.Default

        Exit Sub

L0:
        ' The reader may still be open if reading failed part way, so it is closed here before
        ' posting is disabled.
        If Rs IsNot Nothing AndAlso Not Rs.IsClosed Then Rs.Close()
        Cmd_GrabarPoliza.Enabled = False
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( RellenaGrid )")

    End Sub

    ''' <summary>
    ''' Adds one unbound grid row from the current reader record; Tipo chooses the layout. The type
    ''' and folio cell joins the type with a six-digit folio, e.g. EN and 42 give "EN 000042".
    ''' </summary>
    Private Sub AgregaFila(ByRef DataGrid As DataGridView,
                        ByRef Rs As SqlDataReader,
                        ByVal Tipo As String,
                        ByRef NomCuenta As String,
                        ByRef Orden As Integer)

        ' The credit layout puts zero in the debit cell and Costo in the credit cell, and uses the
        ' NomCuenta argument, the Clave field and the Orden argument.
        If Trim(UCase(Tipo)) = "HABER" Then

            DataGrid.Rows.Add(Trim(Rs!Movimiento), Trim(Rs!Poliza), _
                                  Trim(Rs!Id_Empresa), Trim(Rs!Id_Sucursal), Format(Rs!Fecha, "dd/MM/yyyy"), _
                                  Trim(Rs!Tipo & " " & Format(Rs!folio, "000000")), _
                                  Cuenta, Trim(NomCuenta), Trim(Clave), _
                                  "0", FormatNumber(Rs!Costo, 2), _
                                  Trim(Rs!Articulo), FormatNumber(Rs!CostoNeto, 2), _
                                  FormatNumber(Rs!Cantidad, 2), Trim(Rs!Nombre), Trim(Orden))

        Else

            ' The debit layout looks up the account name with TraeNomCuentaCtb, takes the cost
            ' center from the record, leaves the article cell empty and puts zero in the credit
            ' cell.
            DataGrid.Rows.Add(Trim(Rs!Movimiento), Trim(Rs!Poliza), _
                                  Trim(Rs!Id_Empresa), Trim(Rs!id_sucursal), Format(Rs!Fecha, "dd/MM/yyyy"), _
                                  Trim(Rs!Tipo & " " & Format(Rs!folio, "000000")), _
                                  Cuenta, TraeNomCuentaCtb(Glb_Id_Empresa, Cuenta), Trim(Rs!CentroCosto), _
                                  FormatNumber(Rs!Costo, 2), "0", _
                                  "", FormatNumber(Rs!CostoNeto, 2), _
                                  FormatNumber(Rs!Cantidad, 2), Trim(Rs!Nombre), Trim(OrdenCcosto))
        End If

    End Sub

    ''' <summary>
    ''' Adds one line's Debe and Haber to the form totals and writes the updated totals to the
    ''' polizascaptura row of that policy inside its own transaction. It returns False if no row was
    ''' changed or an error occurred.
    ''' </summary>
    Private Function Total_Poliza(ByVal Poliza As String, _
                                  ByVal Debe As Decimal, _
                                  ByVal Haber As Decimal, _
                                  ByVal Renglon As Integer) As Boolean

        On Error GoTo L0

        Dim Val_TotPoliza As Boolean = False
        Dim SQL As String
        Dim Tran As SqlTransaction

        ' The totals build up across calls, so the status reflects every line added since the last
        ' reset.
        TotDebe = TotDebe + Debe
        TotHaber = TotHaber + Haber

        Dim Estatus As String = ""

        ' Any difference marks DESCUADRE, e.g. totals of 100 and 90; equal totals give AGREGAR.
        If TotDebe <> TotHaber Then
            Estatus = "DESCUADRE"
        Else
            Estatus = "AGREGAR"
        End If

        SQL = ""

        ' This is the SET text for Modifica_TablaOFI; Cifra is the sum of both sides, e.g. 100 and
        ' 100 give 200.00.
        SQL = SQL & " Estatus   = '" & Estatus & "', "
        SQL = SQL & " Renglones = '" & CStr(Renglon) & "', "
        SQL = SQL & " Debe      = '" & FormatNumber(TotDebe, 2) & "', "
        SQL = SQL & " Haber     = '" & FormatNumber(TotHaber, 2) & "',"
        SQL = SQL & " Cifra     = '" & FormatNumber(TotDebe + TotHaber, 2) & "'"

        ' The transaction runs on the shared server connection and is committed only after the
        ' update reports at least one affected row.
        Tran = Glb_cnnServer.BeginTransaction

        If Modifica_TablaOFI("polizascaptura", SQL, "poliza = '" & Poliza & "'", Tran, False) <= 0 Then

            MsgBox("Error al modificar totales en tabla de Polizas en Captura ", MsgBoxStyle.Critical, "Poliza " & Poliza)

            Tran.Rollback()

            Return Val_TotPoliza

        End If

        Tran.Commit()

        Return True

L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error al actualizar la caratula de la poliza")
        Return Val_TotPoliza
    End Function

    ''' <summary>
    ''' Returns True only when the account exists for the company, Afectable is not NO and Baja is
    ''' exactly NO (both compared case-insensitively). On error it shows the message and returns
    ''' whatever was assigned so far, or Nothing.
    ''' </summary>
    Private Function ValidaCuenta(ByVal Id_Empresa As String, ByVal Cuenta As String)

        On Error GoTo L0

        Dim SQL As String

        ' Both values are passed as parameters, so account codes are never pasted into the SQL
        ' text.
        SQL = "Select Afectable, Baja From CuentasCtb                   "
        SQL = SQL + " Where Id_Empresa = @Id_Empresa     "
        SQL = SQL + " And Id_cuentactb = @Cuenta         "

        Dim Comm As New SqlCommand(SQL, Glb_cnnServer)
        Comm.Parameters.AddWithValue("@Id_Empresa", Trim(Id_Empresa))
        Comm.Parameters.AddWithValue("@Cuenta", Trim(Cuenta))
        Dim rs As SqlDataReader
        rs = Comm.ExecuteReader

        ' An unknown account returns False without reading.
        If rs.HasRows = False Then
            rs.Close()
            rs = Nothing
            ValidaCuenta = False

            Exit Function
        End If

        rs.Read()

        ValidaCuenta = True

        ' Each failing check overwrites the True set above, so either check alone rejects the
        ' account.
        If Trim(UCase(rs!Afectable)) = "NO" Then
            ValidaCuenta = False
        End If

        If Trim(UCase(rs!BAJA)) <> "NO" Then
            ValidaCuenta = False
        End If

        rs.Close()
        rs = Nothing

        Exit Function

L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( ValidaCuenta )")

    End Function

    ''' <summary>
    ''' Refills the branch list, then preselects the global branch, which a non-blank
    ''' Txt_Id_Sucursal overrides.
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

    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Errors are ignored, so a form too small for the frame does not raise one; e.g. height 600
    ''' with a 100-pixel frame gives a tab of 460 and a grid of 420.
    ''' </summary>
    Private Sub FrmPolizasAlmGarantiasNoRe_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

        On Error Resume Next

        SSTab.Height = Me.Height - FrameConsultas.Height - 40
        Grid.Height = SSTab.Height - 40

    End Sub

    ''' <summary>
    ''' Posts the previewed lines; on success it clears the table so the same lines cannot be posted
    ''' twice from this view.
    ''' </summary>
    Private Sub Cmd_Poliza_Click(sender As Object, e As EventArgs) Handles Cmd_GrabarPoliza.Click

        ' Two or fewer grid rows count as nothing to post; after a refresh one of them is the
        ' TOTALES row.
        If Grid.Rows.Count <= 2 Then
            MsgBox("No Se Encontraron Registros Para Generar La Poliza, Verifica", MsgBoxStyle.Critical, "Sin Registros")
            Exit Sub
        End If

        Dim ResPol(4) As String      'Guarda la informacion  de las polizas creadas

        ' Any line whose account name is NO EXISTE blocks the whole posting; the TOTALES row has
        ' an empty name and is not counted.
        If dtDetallePoliza.Compute("count(cuenta)", "NombreCta='NO EXISTE'") > 0 Then
            MsgBox("Imposible generar la Poliza cuando hay cuentas No Existentes, revice su informacion", vbExclamation, "Informacion Incorrecta")
            Exit Sub
        End If

        ' The table is passed as bound to the grid. The series text and the policy date come from
        ' the form.
        ResPol = SP_Genera_PolizaxMovto(dtDetallePoliza,
                                       Glb_Id_Empresa.Trim,
                                       txtSeriePoliza.Text.Trim,
                                       dpFechaPoliza.Value,
                                       "",
                                       "MOVTOSINVENTDET",
                                       1)

        ' A second element of zero is taken as success, and the first element is shown as the
        ' number of policies created.
        If ResPol(1) = 0 Then

            MsgBox("Se Generaron " & ResPol(0) & "  Polizas en Captura Correctamente", vbInformation, "Generacion de Polizas")

            Me.Cursor = Cursors.Default

            Cmd_GrabarPoliza.Enabled = False

            dtDetallePoliza.Rows.Clear()
            Grid.DataSource = dtDetallePoliza

        Else
            MsgBox("La Poliza no pudo registrarse Correctamente, verifique informacion e intente nuevamente ", vbInformation, "Generacion de Polizas")
        End If

    End Sub

    ''' <summary>
    ''' Runs for every painted cell, so the row and cell colors are reapplied again and again from
    ''' the current values.
    ''' </summary>
    Private Sub Grid_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles Grid.CellPainting

        ' Header cells have a negative row index and are skipped.
        If e.RowIndex >= 0 Then

            If Grid.Rows(e.RowIndex).Cells("ColMovimiento").Value.ToString.Trim.ToUpper = "TOTALES" Then

                Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Yellow

            Else

                ' Reads Debe from the row bound to this grid row, so sorting does not affect it.
                Dim DebeFila As Object = CType(Grid.Rows(e.RowIndex).DataBoundItem, DataRowView).Item("Debe")
                ' Rows with a positive debit are shaded; a NULL or zero debit leaves the row
                ' white.
                If Not IsDBNull(DebeFila) AndAlso DebeFila > 0 Then

                    Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Khaki

                Else

                    Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White

                End If

            End If


            ' A blank or NO EXISTE account name is shown in salmon, the same value that blocks
            ' posting.
            If Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.Length <= 0 Or Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.ToUpper = "NO EXISTE" Then

                Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = Color.LightSalmon

            Else

                Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = Color.LightYellow

            End If


            ' A non-empty policy cell turns green; the TOTALES row has an empty policy and stays
            ' salmon.
            If Grid.Rows(e.RowIndex).Cells("ColPoliza").Value.ToString.Trim.Length > 0 Then

                Grid.Rows(e.RowIndex).Cells("ColPoliza").Style.BackColor = Color.LawnGreen

            Else

                Grid.Rows(e.RowIndex).Cells("ColPoliza").Style.BackColor = Color.LightSalmon

            End If

            ' The debit and credit columns keep fixed colors whatever the row holds.
            Grid.Rows(e.RowIndex).Cells("ColDebe").Style.BackColor = Color.LightGreen

            Grid.Rows(e.RowIndex).Cells("ColHaber").Style.BackColor = Color.LightSalmon

        End If

    End Sub

    ''' <summary>
    ''' The policy date follows the end of the range whenever the end-date picker loses focus.
    ''' </summary>
    Private Sub DpFechaFin_LostFocus(sender As Object, e As EventArgs) Handles DpFechaFin.LostFocus

        dpFechaPoliza.Value = DpFechaFin.Value

    End Sub
End Class
