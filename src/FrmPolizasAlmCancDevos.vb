' Loads the accounting entries for cancelled returns of one company, one branch or all branches,
' and a date range. It shows them in a grid with a totals row and posts them as journal entries.
' On load the form styles the grid, fills the branch list and builds the dtDetallePoliza schema.
' RellenaGrid then fills that table from SP_GeneraPre_PolizaDevolucionesCanceladas, appends the
' totals row and enables the save button only when debits equal credits. The save button sends the
' whole table to SP_Genera_PolizaxMovto, and CellPainting colours rows by reading the same table
' through each row's DataBoundItem. dtDetallePoliza, TotDebe/TotHaber and PolizaOk/PolizaHecha are
' the state these steps share.
Imports System.Data.SqlClient

Public Class FrmPolizasAlmCancDevos

  'Declaracion de Variables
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
  ''' RellenaGrid sets these running totals to the column sums, and Total_Poliza adds to them, so
  ''' their value depends on which of the two ran last.
  ''' </summary>
  Dim TotDebe, TotHaber As Decimal
  Dim FechaSerieIni, FechaSerieFin As DateTime
  Dim FolioAutomatico As String
  Dim SerieAutomatica As Boolean

  ''' <summary>
  ''' This table backs the grid and is passed whole to the posting procedure. Its column order
  ''' matters because the totals row in RellenaGrid is added by position.
  ''' </summary>
  Dim dtDetallePoliza As DataTable = New DataTable("DetallePoliza")
  ''' <summary>
  ''' Only RellenaGrid sets these flags, to True after the reader is fully read. They are part of
  ''' the condition that enables the save button.
  ''' </summary>
  Dim PolizaOk, PolizaHecha As Boolean
  Private Sub FormateaGrid()
    ' An unknown column name raises an error here, which is caught and shown instead of stopping
    ' the form.
    On Error GoTo HayError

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

HayError:
    MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( FormateaGrid )")

  End Sub

  Private Sub FrmPolizasAlmCancDevos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    FormateaGrid()
    pubRellenarCboSucursales(Cbo_id_Sucursal, False, Glb_TipoSucursales_Contabilidad)
    ' The schema must exist before RellenaGrid adds rows. A second call would fail because the
    ' column names would already be in the table.
    CrearDtDetallePoliza()

    ' Saving stays off until a load produces a balanced set of entries.
    Cmd_GrabarPoliza.Enabled = False

    ' The range runs from the first to the last day of the current month.
    DpFechaIni.Value = New Date(Now.Year, Now.Month, 1)
    ' DaysInMonth gives the last day, so in a leap-year February the end date is the 29th.
    DpFechaFin.Value = New Date(Now.Year, Now.Month, Date.DaysInMonth(Now.Year, Now.Month))

  End Sub

  ''' <summary>
  ''' Builds the columns in the order that the positional Rows.Add in RellenaGrid relies on. The
  ''' date and numeric columns allow DBNull so reader nulls and the empty cells of the totals row
  ''' can be stored.
  ''' </summary>
  Public Sub CrearDtDetallePoliza()

    dtDetallePoliza.Columns.Add("Movimiento", GetType(String))
    dtDetallePoliza.Columns.Add("Poliza", GetType(String))
    dtDetallePoliza.Columns.Add("Empresa", GetType(String))
    dtDetallePoliza.Columns.Add("Sucursal", GetType(String))
    Dim FechaDT As DataColumn = dtDetallePoliza.Columns.Add("Fecha", GetType(DateTime))
    FechaDT.AllowDBNull = True 'Permite nulos
    dtDetallePoliza.Columns.Add("Tipo", GetType(String))

    Dim FolioDT As DataColumn = dtDetallePoliza.Columns.Add("Folio", GetType(Decimal))
    FolioDT.AllowDBNull = True

    dtDetallePoliza.Columns.Add("Cuenta", GetType(String))
    dtDetallePoliza.Columns.Add("NombreCta", GetType(String))

    Dim dtDebe As DataColumn = dtDetallePoliza.Columns.Add("Debe", GetType(Decimal))
    dtDebe.AllowDBNull = True

    Dim dtHaber As DataColumn = dtDetallePoliza.Columns.Add("Haber", GetType(Decimal))
    dtHaber.AllowDBNull = True

    dtDetallePoliza.Columns.Add("Articulo", GetType(String))

    Dim dtGastos As DataColumn = dtDetallePoliza.Columns.Add("Gastos", GetType(Decimal))
    dtGastos.AllowDBNull = True

    Dim dtCosto As DataColumn = dtDetallePoliza.Columns.Add("Costo", GetType(Decimal))
    dtCosto.AllowDBNull = True

    Dim dtCantidad As DataColumn = dtDetallePoliza.Columns.Add("Cantidad", GetType(Decimal))
    dtCantidad.AllowDBNull = True

    dtDetallePoliza.Columns.Add("Descripcion", GetType(String))
    dtDetallePoliza.Columns.Add("Agrupar", GetType(String))
    dtDetallePoliza.Columns.Add("Orden", GetType(String))
    dtDetallePoliza.Columns.Add("Concepto", GetType(String))

  End Sub

  Private Sub Cmd_Reporte_Click()

  End Sub

  Private Sub Cmd_Resumen_Click()

  End Sub
  Private Sub CmdSalir_MouseEnter(sender As Object, e As EventArgs) Handles cmdSalir.MouseEnter
    ' BtnCancelar is True only while the pointer is over the exit button; MouseLeave resets it.
    BtnCancelar = True
  End Sub

  Private Sub CmdSalir_MouseHover(sender As Object, e As EventArgs) Handles cmdSalir.MouseHover
    BtnCancelar = True
  End Sub

  Private Sub CmdSalir_MouseLeave(sender As Object, e As EventArgs) Handles cmdSalir.MouseLeave
    BtnCancelar = False
  End Sub

  ''' <summary>
  ''' Reads the pre-journal rows for the chosen filters, rebuilds dtDetallePoliza with a trailing
  ''' totals row, rebinds the grid and decides whether saving is allowed.
  ''' </summary>
  Private Sub RellenaGrid()
    Dim i As Integer
    On Error GoTo HayError

    Dim dtrAsientos As SqlDataReader
    Dim renglonDetallePoliza As DataRow
    Dim oid_sucursal As String

    If Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODAS" And Cbo_id_Sucursal.Text.Trim.Trim.ToUpper <> "TODOS" Then
      oid_sucursal = Cbo_id_Sucursal.Text.Trim
    Else
      oid_sucursal = ""
    End If

    ' The start date is padded to the start of the day and the end date to 23:59:59, so movements
    ' on the last day of the range are included.
    dtrAsientos = Conexiones.SP_GeneraPre_PolizaDevolucionesCanceladas(Glb_Id_Empresa.Trim, oid_sucursal.Trim, Format(DpFechaIni.Value, "yyyy/MM/dd") & " 00:00:00'", Format(DpFechaFin.Value, "yyyy/MM/dd") & " 23:59:59'")
    ' Clearing first makes a refresh replace the previous load instead of appending to it.
    dtDetallePoliza.Rows.Clear()

    While dtrAsientos.Read

      renglonDetallePoliza = dtDetallePoliza.NewRow
      renglonDetallePoliza("Movimiento") = dtrAsientos("Movimiento").ToString
      renglonDetallePoliza("Poliza") = dtrAsientos("Poliza").ToString
      renglonDetallePoliza("Empresa") = dtrAsientos("Empresa").ToString
      renglonDetallePoliza("Sucursal") = dtrAsientos("Sucursal").ToString
      ' Date and numeric fields are copied without ToString so reader nulls stay DBNull, which the
      ' nullable columns accept.
      renglonDetallePoliza("Fecha") = dtrAsientos("Fecha")
      renglonDetallePoliza("Tipo") = dtrAsientos("Tipo").ToString
      renglonDetallePoliza("Folio") = dtrAsientos("Folio")
      renglonDetallePoliza("Cuenta") = dtrAsientos("Cuenta").ToString
      renglonDetallePoliza("NombreCta") = dtrAsientos("NombreCta").ToString
      renglonDetallePoliza("Debe") = dtrAsientos("Debe")
      renglonDetallePoliza("Haber") = dtrAsientos("Haber")
      renglonDetallePoliza("Articulo") = dtrAsientos("Articulo").ToString
      renglonDetallePoliza("Gastos") = dtrAsientos("Gastos")
      renglonDetallePoliza("Costo") = dtrAsientos("Costo")
      renglonDetallePoliza("Cantidad") = dtrAsientos("Cantidad")
      renglonDetallePoliza("Descripcion") = dtrAsientos("Descripcion").ToString
      renglonDetallePoliza("Agrupar") = dtrAsientos("Agrupar").ToString
      renglonDetallePoliza("Orden") = dtrAsientos("Orden").ToString
      renglonDetallePoliza("Concepto") = dtrAsientos("Concepto").ToString

      dtDetallePoliza.Rows.Add(renglonDetallePoliza)
      i = i + 1
      ' Keeping Maximum one ahead of Value means setting Value never goes past the bar's range.
      Barra.Maximum = i + 1
      Barra.Value = i

    End While
    dtrAsientos.Close()

    PolizaOk = True
    PolizaHecha = True

    Barra.Value = 0
    ' Compute over an empty table returns DBNull, which cannot go into a Decimal, so the empty
    ' case is set to zero directly.
    If dtDetallePoliza.Rows.Count > 0 Then
      TotDebe = dtDetallePoliza.Compute("sum(Debe)", "")
      TotHaber = dtDetallePoliza.Compute("sum(Haber)", "")
    Else
      TotDebe = 0
      TotHaber = 0
    End If

    Txt_Folio.Text = ""

    ' The totals row is added after the sums are computed, so it is not counted in its own totals.
    ' Orden and Concepto are left empty.
    dtDetallePoliza.Rows.Add("TOTALES", "", "", "", Nothing, "", Nothing, "", "", FormatNumber(TotDebe, 2), FormatNumber(TotHaber, 2), "", Nothing, Nothing, Nothing, "", "")

    Grid.DataSource = dtDetallePoliza

    Txt_TotDebe.Text = FormatNumber(TotDebe, 2)
    Txt_TotHaber.Text = FormatNumber(TotHaber, 2)

    Barra.Value = Barra.Maximum
    Me.Text = " ( " & i & " ) Asientos Contables "
    Me.Cursor = Cursors.Default

    ' Saving needs at least one row read and equal sums. For example, 1,250.00 against 1,250.00
    ' enables the button, but 1,250.00 against 1,249.99 disables it.
    If i >= 1 And TotDebe = TotHaber And PolizaOk = True And PolizaHecha = True Then
      Cmd_GrabarPoliza.Enabled = True
      Cmd_GrabarPoliza.Focus()
    Else
      Cmd_GrabarPoliza.Enabled = False
    End If

    Exit Sub

HayError:
    Me.Cursor = Cursors.Default
    ' Closing the reader on error keeps an open reader from holding the shared connection. Saving
    ' is disabled because the table may be only partly filled.
    If dtrAsientos IsNot Nothing AndAlso Not dtrAsientos.IsClosed Then dtrAsientos.Close()
    Cmd_GrabarPoliza.Enabled = False
    MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( RellenaGrid )")

  End Sub

  ''' <summary>
  ''' Adds one row straight to the grid's Rows by position. A Tipo of HABER, in any case and after
  ''' trimming, puts the cost in the credit position and "0" in the debit position; any other Tipo
  ''' does the reverse. The HABER branch uses the name, Clave and Orden passed in. The other branch
  ''' looks up the account name for the company and uses the row's cost centre and the OrdenCcosto
  ''' field.
  ''' </summary>
  Private Sub AgregaFila(ByRef DataGrid As DataGridView, _
                              ByRef Rs As SqlDataReader, _
                                     Tipo As String, _
                                     ByRef NomCuenta As String, _
                                     ByRef Orden As Integer)
    If Trim(UCase(Tipo)) = "HABER" Then

      DataGrid.Rows.Add( _
          Trim(Rs("Movimiento")), _
          Trim(Rs("Poliza")), _
          Trim(Rs("Id_Empresa")), _
          Trim(Rs("Id_Sucursal")), _
              Format(Rs("Fecha"), "dd/MM/yyyy"), _
          Trim(Rs("Tipo") & " " & Format(Rs("folio"), "000000")), _
              Cuenta, _
          Trim(NomCuenta), _
              Trim(Clave), _
          "0", _
          FormatNumber(Rs("Costo"), 2), Trim(Rs("Articulo")), _
              FormatNumber(Rs("CostoNeto"), 2), FormatNumber(Rs("Cantidad"), 2), Trim(Rs("Nombre")), _
              Trim(Orden))
    Else
      DataGrid.Rows.Add( _
          Trim(Rs("Movimiento")), _
          Trim(Rs("Poliza")), _
          Trim(Rs("Id_Empresa")), _
          Trim(Rs("id_sucursal")), _
              Format(Rs("Fecha"), "dd/MM/yyyy"), _
          Trim(Rs("Tipo") & " " & Format(Rs("folio"), "000000")), _
              Cuenta, _
          Conexiones.TraeNomCuentaCtb(Glb_Id_Empresa, Cuenta), Trim(Rs("CentroCosto")), _
          FormatNumber(Rs("Costo"), 2), _
          "0", "", FormatNumber(Rs("CostoNeto"), 2), FormatNumber(Rs("Cantidad"), 2), Trim(Rs("Nombre")), Trim(OrdenCcosto))

    End If

  End Sub

  ''' <summary>
  ''' Adds Debe and Haber to the form-level running totals and writes status, line count, both
  ''' totals and their sum to the polizascaptura row in its own transaction. For example, running
  ''' totals of 500 and 300 give DESCUADRE with Cifra 800.00.
  ''' </summary>
  Private Function Total_Poliza(ByVal Poliza As String, _
                                         ByVal Debe As Decimal, _
                                         ByVal Haber As Decimal, _
                                         ByVal Renglon As Integer) As Boolean
    On Error GoTo HayError

    Dim Validacion As Boolean = False
    Dim Sql As String
    ' The result starts as False, so the early exit and the error path both report failure; only a
    ' committed update returns True.
    Total_Poliza = Validacion
    Dim Estatus As String

    TotDebe = TotDebe + Debe
    TotHaber = TotHaber + Haber

    If TotDebe <> TotHaber Then
      Estatus = "DESCUADRE"
    Else
      Estatus = "AGREGAR"
    End If

    Sql = ""
    Sql = Sql & " Estatus   = '" & Estatus & "', "
    Sql = Sql & " Renglones = '" & Renglon & "', "
    Sql = Sql & " Debe      = '" & FormatNumber(TotDebe, 2) & "', "
    Sql = Sql & " Haber     = '" & FormatNumber(TotHaber, 2) & "',"
    Sql = Sql & " Cifra     = '" & FormatNumber(TotDebe + TotHaber, 2) & "'"

    Dim cnTrans As SqlTransaction
    cnTrans = Glb_cnnServer.BeginTransaction
    ' An affected-row count of zero or less is treated as failure and rolled back.
    If Conexiones.Modifica_TablaOFI("polizascaptura", Sql, "poliza = '" & Poliza & "'", cnTrans, False) <= 0 Then
      MsgBox("Error al modificar totales en tabla de Polizas en Captura ", MsgBoxStyle.Critical, "Poliza " & Poliza)
      cnTrans.Rollback()
      Exit Function
    Else
      cnTrans.Commit()
    End If

    Total_Poliza = True
    Exit Function

HayError:
    MsgBox(Err.Description, MsgBoxStyle.Critical, "Error al actualizar la caratula de la poliza")

  End Function

  ''' <summary>
  ''' Returns True only when the account exists for the company, Afectable is not NO and Baja is
  ''' exactly NO, ignoring case and spaces. For example, Afectable SI with Baja "no " passes, but
  ''' Baja SI fails. With no declared return type the result is an Object, and the error path leaves
  ''' it unset.
  ''' </summary>
  Private Function ValidaCuenta(ByVal Id_Empresa As String, _
                                         ByVal Cuenta As String)
    On Error GoTo HayError

    Dim Sql As String
    Dim cmd As SqlCommand
    Dim Rs As SqlDataReader

    Sql = "Select Afectable, Baja From CuentasCtb                   "
    Sql = Sql & " Where Id_Empresa = @Id_Empresa     "
    Sql = Sql & " And Id_cuentactb = @Id_cuentactb         "

    cmd = New SqlCommand(Sql, Glb_cnnServer)
    cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Id_Empresa))
    cmd.Parameters.AddWithValue("@Id_cuentactb", Trim(Cuenta))
    Rs = cmd.ExecuteReader

    If Rs.HasRows = False Then
      Rs.Close()
      Rs = Nothing
      ValidaCuenta = False
      Exit Function
    Else
      Rs.Read()
      ValidaCuenta = True
      If Trim(UCase(Rs("Afectable"))) = "NO" Then
        ValidaCuenta = False
      End If
      If Trim(UCase(Rs("BAJA"))) <> "NO" Then
        ValidaCuenta = False
      End If
    End If
    Rs.Close()
    Rs = Nothing
    Exit Function

HayError:
    MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( ValidaCuenta )")

  End Function

  ''' <summary>
  ''' Refills the branch list and preselects the global branch, which Txt_Id_Sucursal overrides when
  ''' it holds text.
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
    Close()

  End Sub

  Private Sub frmPolConsumo_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
    ' Errors are ignored so that very small sizes, which would give invalid heights, do not
    ' interrupt resizing. For example, a form 600 high with a 120 frame gives a tab of 440 and a
    ' grid of 400.
    On Error Resume Next
    SSTab.Height = Me.Height - FrameConsultas.Height - 40
    Grid.Height = SSTab.Height - 40

  End Sub

  Private Sub Cmd_Poliza_Click(sender As Object, e As EventArgs) Handles Cmd_GrabarPoliza.Click

    ' A grid of two rows or fewer is rejected as having nothing to post, since a load always adds
    ' the TOTALES row.
    If Grid.Rows.Count <= 2 Then
      MsgBox("No Se Encontraron Registros Para Generar La Poliza, Verifica", MsgBoxStyle.Critical, "Sin Registros")
      Exit Sub
    End If

    Dim MatrizResult(4) As String

    'FILTRAR DATATABLE PARA NO PERMITIR GUARDAR SI HAY CUENTAS INEXISTENTES
    If dtDetallePoliza.Compute("count(cuenta)", "NombreCta='NO EXISTE'") > 0 Then
      MsgBox("Imposible generar la Poliza cuando hay cuentas No Existentes, revice su informacion", MsgBoxStyle.Exclamation, "Informacion Incorrecta")
      Exit Sub
    End If

    ' Sends the table, company, series, posting date, the MOVTOSINVENTDET source name and the
    ' value 2. Element 0 of the result is shown as the number of entries created, and element 1
    ' equal to zero is treated as success.
    MatrizResult = Conexiones.SP_Genera_PolizaxMovto(dtDetallePoliza, Glb_Id_Empresa.Trim(), txtSeriePoliza.Text.Trim(), dpFechaPoliza.Value, "", "MOVTOSINVENTDET", 2)

    If MatrizResult(1) = 0 Then
      MsgBox("Se Generaron " + MatrizResult(0) + "  Polizas en Captura Correctamente", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Generacion de Polizas")
      Me.Cursor = Cursors.Default

      Cmd_GrabarPoliza.Enabled = False
      ' Clearing the table and disabling the button after success stops the same load from being
      ' posted twice.
      dtDetallePoliza.Rows.Clear()

      Grid.DataSource = dtDetallePoliza
    Else
      MsgBox("La Poliza no pudo registrarse Correctamente, verifique informacion e intente nuevamente ", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Generacion de Polizas")
    End If

    Exit Sub

  End Sub

  ''' <summary>
  ''' Colours each data row from the bound DataRowView rather than the formatted cell text. TOTALES
  ''' is yellow, rows with a positive Debe are khaki and all other rows are white.
  ''' </summary>
  Private Sub Grid_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles Grid.CellPainting

    ' A negative RowIndex is the header row, which is skipped.
    If e.RowIndex >= 0 Then
      If Grid.Rows(e.RowIndex).Cells("ColMovimiento").Value.ToString.Trim.ToUpper = "TOTALES" Then
        Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Yellow


      ElseIf Not IsDBNull(DirectCast(Grid.Rows(e.RowIndex).DataBoundItem, DataRowView)("Debe")) AndAlso DirectCast(Grid.Rows(e.RowIndex).DataBoundItem, DataRowView)("Debe") > 0 Then
        Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Khaki
      Else
        Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
      End If



      ' An empty account name, as on the totals row, is marked the same way as the NO EXISTE
      ' marker.
      If Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.Length <= 0 Or Grid.Rows(e.RowIndex).Cells("ColNombreCuentaCtb").Value.ToString.Trim.ToUpper = "NO EXISTE" Then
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

  Private Sub DpFechaFin_LostFocus(sender As Object, e As EventArgs) Handles DpFechaFin.LostFocus
    ' Leaving the end-date picker copies its date to the posting date, so entries are dated at the
    ' end of the range unless changed afterwards.
    dpFechaPoliza.Value = DpFechaFin.Value
  End Sub

End Class
