' Builds, previews and saves accounting entries for the chosen branch and date range. On load the
' form fills the branch list, builds the schema of the shared dtDetallePoliza table and sets the
' dates to the current month. Refresh fills that table from SP_GeneraPre_PolizaCliNCR, appends a
' TOTALES row and binds it to the grid, whose painting colours rows and cells by their content.
' Saving is enabled only after a refresh whose rounded debit and credit totals match, and it
' passes the whole table to SP_Genera_PolizaxMovto unless a line's account name is NO EXISTE. The
' helpers work through the form-level fields Cuenta, Clave, OrdenCcosto, TotDebe and TotHaber.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO.File
Imports System.Array
Imports Microsoft.Win32
Imports CN_Negocios

Public Class FrmPolizaCliNCR

    Dim Clave As String, ValClave As String, Cuenta As String, Agrupar As String, AutoNumSuc As String, CuentaCcosto As String, DebeHaberCcosto As String
    ''' <summary>
    ''' TotDebe and TotHaber are shared. RellenaGrid overwrites them with fresh rounded sums, while
    ''' Total_Poliza adds to whatever they already hold, so the two methods affect each other's
    ''' results.
    ''' </summary>
    Dim ValAnt As Boolean, Sw_Pasa As Boolean, OrdenCcosto As Integer, TotDebe As Decimal, TotHaber As Decimal, FechaSerieIni As DateTime
    ''' <summary>
    ''' dtDetallePoliza lives as long as the form. Its columns are created once on load, each
    ''' refresh replaces its rows and appends a TOTALES row last, and the save passes the whole
    ''' table, including that row.
    ''' </summary>
    Dim FechaSerieFin As DateTime, FolioAutomatico As String, SerieAutomatica As Boolean, dtDetallePoliza As New DataTable("DetallePoliza")
    Dim PolizaOk As Boolean, PolizaHecha As Boolean

    Private Sub FormateaGrid()
        ' A missing column name jumps to the handler, which reports the failure under this
        ' method's name.
        On Error GoTo L0
        Grid.Columns("ColMovimiento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColOrden").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColGastos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColAgrupar").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' ColOrden is set a second time here, and this later setting is the one that applies, so
        ' the column is left-aligned.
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

    Private Sub FrmPolizaCliNCR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormateaGrid()
        Call pubRellenarCboSucursales(Cbo_id_Sucursal, False, Glb_TipoSucursales_Contabilidad)
        ' This must run only once. Adding a column name that already exists makes the DataTable
        ' throw, so building the schema again on the same table would fail.
        CrearDtDetallePoliza()
        Cmd_GrabarPoliza.Enabled = False
        ' The range defaults to the first and last day of the current month. The dates are built
        ' from their parts, so they do not depend on the current culture.
        DpFechaIni.Value = New DateTime(Now.Year, Now.Month, 1)
        DpFechaFin.Value = New DateTime(Now.Year, Now.Month, DateTime.DaysInMonth(Now.Year, Now.Month))
        ' The entry date starts at the end of the period, and DpFechaFin_LostFocus keeps it there
        ' when the end date changes.
        dpFechaPoliza.Value = DpFechaFin.Value
    End Sub

    Sub CrearDtDetallePoliza()
        ' RellenaGrid copies reader fields into these names and Cmd_GrabarPoliza_Click counts on
        ' Cuenta and NombreCta. Renaming a column here means changing those uses as well.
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

    Private Sub CmdSalir_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.MouseEnter
        ' BtnCancelar is true while the pointer is over the exit button (enter and hover) and
        ' false once the pointer leaves.
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.MouseLeave
        BtnCancelar = False
    End Sub

    Private Sub RellenaGrid()
        Dim Rec = 0
        Dim Reg As SqlDataReader
        Dim dRow As DataRow
        Dim Suc As String
        On Error GoTo L0

        If Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODAS" And Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODOS" Then
            Suc = Cbo_id_Sucursal.Text.Trim
        Else
            Suc = ""
        End If
        ' The start and end dates get times of 00:00:00 and 23:59:59, so entries made at any time
        ' on either boundary day fall inside the range.
        Reg = SP_GeneraPre_PolizaCliNCR(Glb_Id_Empresa.Trim, Suc.Trim, Format(DpFechaIni.Value, "yyyy/MM/dd") & " 00:00:00'", Format(DpFechaFin.Value, "yyyy/MM/dd") & " 23:59:59'")

        ' Clearing first makes a refresh replace the previous result, including its TOTALES row,
        ' instead of adding to it.
        dtDetallePoliza.Rows.Clear()
        Do While Reg.Read()
            dRow = dtDetallePoliza.NewRow

            dRow("Movimiento") = Reg("Movimiento").ToString()
            dRow("Poliza") = Reg("Poliza").ToString()
            dRow("Empresa") = Reg("Empresa").ToString()
            dRow("Sucursal") = Reg("Sucursal").ToString()
            dRow("Fecha") = Reg("Fecha")
            dRow("Tipo") = Reg("Tipo").ToString()
            ' Numeric values are copied as read, so a NULL stays a null in the Decimal columns.
            dRow("Folio") = Reg("Folio")
            dRow("Cuenta") = Reg("Cuenta").ToString()
            dRow("NombreCta") = Reg("NombreCta").ToString()
            dRow("Debe") = Reg("Debe")
            dRow("Haber") = Reg("Haber")
            dRow("Articulo") = Reg("Articulo").ToString()
            dRow("Gastos") = Reg("Gastos")
            dRow("Costo") = Reg("Costo")
            dRow("Cantidad") = Reg("Cantidad")
            dRow("Descripcion") = Reg("Descripcion").ToString()
            dRow("Agrupar") = Reg("Agrupar").ToString()
            dRow("Orden") = Reg("Orden").ToString()
            dRow("Concepto") = Reg("Concepto").ToString()

            dtDetallePoliza.Rows.Add(dRow)

            Rec += 1

            ' The maximum stays one step above the value. A ProgressBar throws when its Value goes
            ' past Maximum, and the row count is not known in advance.
            Barra.Maximum = Rec + 1
            Barra.Value = Rec
        Loop
        Reg.Close()
        PolizaOk = True : PolizaHecha = True

        Barra.Value = 0

        If dtDetallePoliza.Rows.Count > 0 Then
            TotDebe = dtDetallePoliza.Compute("sum(Debe)", "")
            ' Both totals are rounded to one decimal before they are compared. For example, 100.04
            ' and 100.01 both become 100.0 and count as balanced, while 100.04 and 99.94 become
            ' 100.0 and 99.9 and keep the save disabled.
            TotDebe = Math.Round(TotDebe, 1)
            TotHaber = dtDetallePoliza.Compute("sum(Haber)", "")
            TotHaber = Math.Round(TotHaber, 1)
        Else
            TotDebe = 0 : TotHaber = 0
        End If
        Txt_Folio.Text = ""
        ' The TOTALES row supplies seventeen values. Orden and Concepto are left null, and the
        ' formatted totals are converted back into the Decimal Debe and Haber columns.
        dtDetallePoliza.Rows.Add("TOTALES", "", "", "", Nothing, "", Nothing, "", "", FormatNumber(TotDebe, 2), FormatNumber(TotHaber, 2), "", Nothing, Nothing, Nothing, "", "")
        Grid.DataSource = dtDetallePoliza
        Txt_TotDebe.Text = TotDebe
        Txt_TotHaber.Text = TotHaber
        Barra.Value = Barra.Maximum

        ' Rec counts only the rows read from the reader, so the title leaves out the TOTALES row.
        Me.Text = " ( " & Rec & " ) Asientos Contables "
        Me.Cursor = Cursors.Default

        ' The save is enabled only when at least one row was read and the rounded totals are
        ' equal. Any other result disables it, so an earlier balanced load cannot be saved after
        ' an unbalanced refresh.
        If Rec >= 1 And TotDebe = TotHaber And PolizaOk = True And PolizaHecha = True Then
            Cmd_GrabarPoliza.Enabled = True
            Cmd_GrabarPoliza.Focus()
        Else
            Cmd_GrabarPoliza.Enabled = False
        End If
        Exit Sub

' The reader is closed when it is still open, so a failed load does not leave it open. The save
' button is also disabled, because the table may hold only part of the rows.
L0:     Me.Cursor = Cursors.Default
        If Reg IsNot Nothing AndAlso Not Reg.IsClosed Then Reg.Close()
        Cmd_GrabarPoliza.Enabled = False
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( RellenaGrid )")
    End Sub

    ''' <summary>
    ''' Adds one row straight to the given grid from the reader's current record, for either a
    ''' credit or a debit line. A HABER line uses the Clave field and the NomCuenta argument and
    ''' puts Costo in the credit column. Any other Tipo looks up the name of Cuenta, uses
    ''' CentroCosto and OrdenCcosto (not the Orden argument) and puts Costo in the debit column.
    ''' </summary>
    Private Sub AgregaFila(ByRef DataGrid As DataGridView, ByRef Rs As SqlDataReader, ByVal Tipo As String, ByRef NomCuenta As String, ByRef Orden As Integer)

        If Trim(UCase(Tipo)) = "HABER" Then
            ' The folio is padded to six digits after the Tipo text. For example, folio 42 shows
            ' as 000042.
            DataGrid.Rows.Add(Trim(Rs("Movimiento")), Trim(Rs("Poliza")), Trim(Rs("Id_Empresa")), Trim(Rs("Id_Sucursal")), Format(Rs("Fecha"), "dd/MM/yyyy"), Trim(Rs("Tipo") & " " & Format(Rs("folio"), "000000")), Cuenta, Trim(NomCuenta), Trim(Clave), "0", FormatNumber(Rs("Costo"), 2), Trim(Rs("Articulo")), FormatNumber(Rs("CostoNeto"), 2), FormatNumber(Rs("Cantidad"), 2), Trim(Rs("Nombre")), Trim(Orden))
        Else
            DataGrid.Rows.Add(Trim(Rs("Movimiento")), Trim(Rs("Poliza")), Trim(Rs("Id_Empresa")), Trim(Rs("id_sucursal")), Format(Rs("Fecha"), "dd/MM/yyyy"), Trim(Rs("Tipo") & " " & Format(Rs("folio"), "000000")), Cuenta, TraeNomCuentaCtb(Glb_Id_Empresa, Cuenta), Trim(Rs("CentroCosto")), FormatNumber(Rs("Costo"), 2), "0", "", FormatNumber(Rs("CostoNeto"), 2), FormatNumber(Rs("Cantidad"), 2), Trim(Rs("Nombre")), Trim(OrdenCcosto))
        End If
    End Sub

    Private Function Total_Poliza(ByVal Poliza As String, ByVal Debe As Decimal, ByVal Haber As Decimal, ByVal Renglon As Integer) As Boolean
        On Error GoTo L0
        Dim Sql As String, Estatus As String

        ' This adds to the running form totals rather than replacing them, so callers must reset
        ' TotDebe and TotHaber before the first line of each entry.
        Total_Poliza = False : TotDebe = TotDebe + Debe : TotHaber = TotHaber + Haber
        If TotDebe <> TotHaber Then
            Estatus = "DESCUADRE"
        Else
            Estatus = "AGREGAR"
        End If
        Sql = ""
        ' The text is the SET list passed to Modifica_TablaOFI. Cifra is debit plus credit, so a
        ' balanced 500 against 500 stores 1,000.00.
        Sql = Sql & " Estatus   = '" & Estatus & "', "
        Sql = Sql & " Renglones = '" & Renglon & "', "
        Sql = Sql & " Debe      = '" & FormatNumber(TotDebe, 2) & "', "
        Sql = Sql & " Haber     = '" & FormatNumber(TotHaber, 2) & "',"
        Sql = Sql & " Cifra     = '" & FormatNumber(TotDebe + TotHaber, 2) & "'"

        Dim Trans As SqlTransaction = Glb_cnnServer.BeginTransaction

        ' The change is committed only when a positive row count comes back. Zero matching rows
        ' rolls it back and the function returns False.
        If Modifica_TablaOFI("polizascaptura", Sql, "poliza = '" & Poliza & "'", Trans, False) <= 0 Then
            MsgBox("Error al modificar totales en tabla de Polizas en Captura ", MsgBoxStyle.Critical, "Poliza " & Poliza)
            Trans.Rollback()
            Exit Function
        Else
            Trans.Commit()
            Total_Poliza = True
        End If
        Exit Function

L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error al actualizar la caratula de la poliza")
    End Function

    ''' <summary>
    ''' Returns True only when the account row exists, Afectable is not NO and Baja is NO, with both
    ''' values trimmed and compared without regard to case. For example, Afectable SI with Baja NO
    ''' passes, but Baja SI fails.
    ''' </summary>
    Private Function ValidaCuenta(ByVal Id_Empresa As String, ByVal Cuenta As String)
        On Error GoTo L0
        Dim Sql As String, Cmd As SqlCommand
        Dim Reg As SqlDataReader
        Sql = "Select Afectable, Baja From CuentasCtb                   " &
              " Where Id_Empresa = @Id_Empresa     " &
              " And Id_cuentactb = @Id_cuentactb         "
        Cmd = New SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Id_Empresa))
        Cmd.Parameters.AddWithValue("@Id_cuentactb", Trim(Cuenta))
        Reg = Cmd.ExecuteReader
        ' When no row is found, the reader is closed before leaving so the connection is free for
        ' the next command.
        If Reg.HasRows <> True Then
            Reg.Close()
            Reg = Nothing
            ValidaCuenta = False : Exit Function
        Else
            Reg.Read()
            ValidaCuenta = True
            If Trim(UCase(Reg("Afectable"))) = "NO" Then ValidaCuenta = False
            If Trim(UCase(Reg("BAJA"))) <> "NO" Then ValidaCuenta = False
        End If
        Reg.Close()
        Reg = Nothing
        Exit Function
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( ValidaCuenta )")
    End Function

    Private Sub Cbo_Id_Empresa_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' After the list is refilled, the global branch is chosen. A non-blank Txt_Id_Sucursal
        ' takes precedence over it.
        Call pubRellenarCboSucursales(Cbo_id_Sucursal, False, Glb_TipoSucursales_Contabilidad)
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

    Private Sub frmPolConsumo_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        ' The tab gets the form height minus the filter frame and a 40-pixel margin, and the grid
        ' is 40 pixels shorter than the tab. For example, a 600-pixel form with a 100-pixel frame
        ' gives a tab of 460 and a grid of 420.
        SSTab.Height = Me.Height - (FrameConsultas.Height) - 40
        Grid.Height = SSTab.Height - 40
    End Sub

    Private Sub Grid_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles Grid.CellPainting

        If e.RowIndex >= 0 Then
            ' The TOTALES row is recognised by its Movimiento text and painted yellow. Other rows
            ' are khaki when they carry a positive debit and white otherwise.
            If Grid.Rows(e.RowIndex).Cells("ColMovimiento").Value.ToString.Trim.ToUpper = "TOTALES" Then
                Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Yellow
            Else
                ' Debe is read from the row bound to this grid row, so sorting does not affect it.
                Dim DebeFila As Object = CType(Grid.Rows(e.RowIndex).DataBoundItem, DataRowView)("Debe")
                If Not IsDBNull(DebeFila) AndAlso DebeFila > 0 Then
                    Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Khaki
                Else
                    Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
                End If
            End If
            ' A blank account name or NO EXISTE is shown in salmon. These are the same lines that
            ' block the save.
            If Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.Length <= 0 Or Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.ToUpper = "NO EXISTE" Then
                Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = Color.LightSalmon
            Else
                Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Style.BackColor = Color.LightYellow
            End If
            ' A line that already has an entry number is shown green, and one without a number is
            ' shown salmon.
            If Grid.Rows(e.RowIndex).Cells("ColPoliza").Value.ToString.Trim.Length > 0 Then
                Grid.Rows(e.RowIndex).Cells("ColPoliza").Style.BackColor = Color.LawnGreen
            Else
                Grid.Rows(e.RowIndex).Cells("ColPoliza").Style.BackColor = Color.LightSalmon
            End If
            Grid.Rows(e.RowIndex).Cells("ColDebe").Style.BackColor = Color.LightGreen
            Grid.Rows(e.RowIndex).Cells("ColHaber").Style.BackColor = Color.LightSalmon
        End If
    End Sub

    Private Sub DpFechaFin_LostFocus(sender As Object, e As EventArgs) Handles DpFechaFin.LostFocus
        dpFechaPoliza.Value = DpFechaFin.Value
    End Sub

    Private Sub Cmd_GrabarPoliza_Click(sender As Object, e As EventArgs) Handles Cmd_GrabarPoliza.Click
        ' The threshold counts the TOTALES row appended by RellenaGrid, so a grid holding only
        ' that row cannot be saved.
        If Grid.Rows.Count <= 2 Then
            MsgBox("No Se Encontraron Registros Para Generar La Poliza, Verifica", MsgBoxStyle.Critical, "Sin Registros")
            Exit Sub
        End If
        Dim NomPoliza(4) As String
        ' Only lines whose trimmed NombreCta is NO EXISTE block the save here.
        If dtDetallePoliza.Compute("count(cuenta)", "TRIM(NombreCta)='NO EXISTE'") > 0 Then
            MsgBox("Imposible generar la Poliza cuando hay cuentas No Existentes, revice su informacion", MsgBoxStyle.Exclamation, "Informacion Incorrecta")
            Exit Sub
        Else
            ' NomPoliza(0) carries the number of entries created, and NomPoliza(1) equal to zero
            ' means success.
            NomPoliza = SP_Genera_PolizaxMovto(dtDetallePoliza, Glb_Id_Empresa.Trim, txtSeriePoliza.Text.Trim, dpFechaPoliza.Value, "", "CLIEDOCTA", 1)
            If NomPoliza(1) = 0 Then
                MsgBox("Se Generaron " & NomPoliza(0) & "  Polizas en Captura Correctamente", MsgBoxStyle.Information, "Generacion de Polizas")
                Me.Cursor = Cursors.Default
                Cmd_GrabarPoliza.Enabled = False
                ' After a successful save the table is emptied and the button stays disabled, so
                ' the same lines cannot be sent twice without a new refresh.
                dtDetallePoliza.Rows.Clear()
                Grid.DataSource = dtDetallePoliza
            Else
                MsgBox("La Poliza no pudo registrarse Correctamente, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Generacion de Polizas")
            End If
        End If
    End Sub

End Class
