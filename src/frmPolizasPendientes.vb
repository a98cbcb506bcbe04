''' <summary>
''' Lists the captured accounting vouchers of the company chosen in the main MDI window, flags each
''' one by balance, line count and unknown accounts, and lets the user create, change, delete, view,
''' export or post them. RellenaGrid runs the query built by EstableceSql and fills the grid, adding
''' a yellow totals row at the end. The button handlers read the voucher number and company from the
''' current grid row into the shared fields Poliza and EmpresaPoliza. They then check the header
''' with UbicaPolizaCaptura and hand the voucher to frmCtbPoliza with an action code, or post it
''' through SP_ActualizaPoliza. After a dialog closes or a posting finishes, the handlers call
''' RellenaGrid so the grid shows the new state.
''' </summary>
Public Class frmPolizasPendientes
    ''' <summary>
    ''' Voucher number taken from the grid; every handler overwrites it from the current row before
    ''' use, and the bulk loop rewrites it for each row.
    ''' </summary>
    Private Poliza As String
    ''' <summary>
    ''' EstatusPoliza through FechaPoliza are set only by UbicaPolizaCaptura when the header row is
    ''' found; otherwise they keep whatever the previous lookup left.
    ''' </summary>
    Private EstatusPoliza As String
    Private SeriePoliza As String
    Private EmpresaPoliza As String
    ''' <summary>
    ''' Voucher date as yyyy/MM/dd text, which UbicaPolizaCaptura parses back into FechaPoliza.
    ''' </summary>
    Private Fecha As String
    Private SucursalPoliza As String
    Private FechaPoliza As Date
    ''' <summary>
    ''' Count, from the last RellenaGrid, of rows whose stored Estatus is AGREGAR and whose Serie is
    ''' not '*'; it sets the Frm_Actualiza caption and is the figure quoted in the bulk-posting
    ''' prompt.
    ''' </summary>
    Private PolizasxActualizar As Integer
    ''' <summary>
    ''' Success and failure tallies for one bulk run; CmdActualizaTodas_Click resets them before its
    ''' loop and shows them in its closing message.
    ''' </summary>
    Private PolizasActualizadas As Integer
    Private PolizasConErrores As Integer
    ''' <summary>
    ''' Running sums over every listed voucher, shown in the totals row; Descuadre holds the current
    ''' row's Haber minus Debe while the reader is read.
    ''' </summary>
    Private TotalDebe As Decimal
    Private TotalHaber As Decimal
    Private Descuadre As Decimal
    Private Transa As SqlClient.SqlTransaction

    ''' <summary>
    ''' Centers the code, date and count columns and right-aligns the three amount columns. If a
    ''' column name is not on the grid, an error jumps to L0, the remaining settings are skipped,
    ''' and the message shows the error text.
    ''' </summary>
    Private Sub FormateaGrid()
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        On Error GoTo L0
        Grid.Columns("ColSerie").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColEstatus").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColPoliza").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColNumero").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFecha").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFechaCap").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColRenglones").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColDescuadre").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColFum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( FormateaGrid )")
    End Sub

    Private Sub CmdRefrescar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdRefrescar.Click
        RellenaGrid()
    End Sub
    Private Function EstableceSql(ByVal xCmd As SqlClient.SqlCommand) As String
        Dim sSql As String
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        sSql = ""
        sSql = sSql & " Select id_empresa,    "
        sSql = sSql & " id_sucursal,          "
        sSql = sSql & " Fecha,    "
        sSql = sSql & " Serie,    "
        sSql = sSql & " Numero,   "
        sSql = sSql & " Poliza,   "
        sSql = sSql & " Periodo,  "
        sSql = sSql & " Concepto, "
        ' Each correlated subquery reads the detail rows of the same voucher; Coalesce turns the
        ' sums of a voucher with no lines into 0 instead of NULL, so the Decimal arithmetic in
        ' RellenaGrid does not meet DBNull.
        sSql = sSql & " (Select CoalEsce (Count(*)  ,0 ) From polizasCapturadet Where Poliza = PC.Poliza) As Renglones,   "
        sSql = sSql & " (Select CoalEsce (Sum (Debe),0 ) From PolizasCapturaDet Where Poliza = PC.Poliza) As Debe ,       "
        sSql = sSql & " (Select CoalEsce (Sum (Haber),0) From PolizasCapturaDet Where Poliza = PC.Poliza) As Haber ,      "
        ' Counts detail lines whose account is not in the chart of the voucher's own company;
        ' RellenaGrid shows the voucher as *CUENTAS* when this is 1 or more.
        sSql = sSql & " (Select Coalesce (Count (*) ,0 ) From PolizasCapturaDet Where Poliza = PC.Poliza And id_cuentactb "
        sSql = sSql & " Not In (Select id_cuentactb From cuentasctb Where id_Empresa = PC.id_Empresa)) As CuentasNoExistentes,    "
        sSql = sSql & " Usuario,  "
        sSql = sSql & " FechaCap, "
        sSql = sSql & " Estatus,  "
        sSql = sSql & " NomCheque,"
        sSql = sSql & " ImpCheque,"
        sSql = sSql & " Cifra,    "
        sSql = sSql & " Fum,      "
        sSql = sSql & " Referencia,   "
        sSql = sSql & " AutoNumSuc,   "
        sSql = sSql & " Folio_Aclaracion  "
        sSql = sSql & " From PolizasCaptura PC    "
        ' Vouchers numbered 'XXXX' and those in serie '*' never reach the grid.
        sSql = sSql & " Where Poliza <> 'XXXX'    "
        sSql = sSql & " And Serie Not In('*')     "
        sSql = sSql & " And Id_empresa = @Empresa"
        ' The company filter always applies and uses the text of the main window's company combo,
        ' not a value stored on this form.
        xCmd.Parameters.AddWithValue("@Empresa", Trim(MdiPrincipal.CboEmpresas.Text))
        ' The test reads the combo's Text, but the parameter takes its SelectedValue, so the value
        ' bound to the combo must be the user code stored in PolizasCaptura.Usuario.
        If Trim(CboUsuario.Text) <> "TODAS" And Trim(CboUsuario.Text) <> "TODOS" And Len(Trim(CboUsuario.Text)) > 0 Then
            sSql = sSql & " And Usuario = @Usuario             "
            xCmd.Parameters.AddWithValue("@Usuario", Trim(CType(CboUsuario.SelectedValue, String)))
        End If
        ' Unlike the user filter, the serie filter uses the combo's Text for both the test and the
        ' parameter.
        If (Trim(CboSerie.Text) <> "TODAS") And Trim(CboSerie.Text) <> "TODOS" And Len(Trim(CboSerie.Text)) > 0 Then
            sSql = sSql & " And Serie = @Serie"
            xCmd.Parameters.AddWithValue("@Serie", Trim(CboSerie.Text))
        End If
        sSql = sSql & " Order By Poliza "
        EstableceSql = sSql
    End Function

    ''' <summary>
    ''' Reloads the grid from the database and recomputes the totals, the progress bar, the pending
    ''' count and the enabled state of Frm_Actualiza. Every action handler calls it after a change,
    ''' so the grid reflects the current state of the data.
    ''' </summary>
    Private Sub RellenaGrid()
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        On Error GoTo L0
        Dim sSql As String
        Dim Renglon As Integer
        Dim xCmd As SqlClient.SqlCommand
        Dim XRs As SqlClient.SqlDataReader
        Dim Estatus As String
        Dim Observaciones As String
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>

        xCmd = New SqlClient.SqlCommand("", Glb_cnnServer)
        ' The text has to come from EstableceSql on this same command, because that call also adds
        ' the @Empresa, @Usuario and @Serie parameters.
        sSql = EstableceSql(xCmd)
        xCmd.CommandText = sSql
        ' The reader opens before the grid is cleared, so a query failure jumps to L0 with the old
        ' rows still on screen.
        XRs = xCmd.ExecuteReader
        Me.Cursor = Cursors.WaitCursor
        Grid.Rows.Clear()
        ' Frm_Actualiza starts disabled and stays that way unless at least one row is counted as
        ' pending.
        PolizasxActualizar = 0
        Frm_Actualiza.Enabled = False
        Frm_Actualiza.Text = "Actualiza " & PolizasxActualizar & " Pólizas"
        TotalDebe = 0
        TotalHaber = 0
        Barra.Value = 0
        LblEstatus.Text = ""
        Descuadre = 0
        If XRs.HasRows Then
            While XRs.Read
                ' Status comes from the balance first. With Debe 1500.00 and Haber 1500.00,
                ' Descuadre is 0, so the voucher gets AGREGAR if it has lines and RENGLONES if it
                ' has none. With Debe 1000 and Haber 900, Descuadre is -100 and the voucher gets
                ' DESCUADRE.
                Descuadre = XRs("Haber") - XRs("Debe")
                If Descuadre = 0 Then
                    If CInt(XRs("Renglones")) <= 0 Then
                        Estatus = "RENGLONES"
                        Observaciones = ""
                    Else
                        Estatus = "AGREGAR"
                        Observaciones = "Actualiza"
                    End If
                Else
                    Estatus = "DESCUADRE"
                    Observaciones = ""
                End If
                ' Unknown accounts override any earlier status and clear the Observaciones text,
                ' whatever the balance.
                If CInt(XRs("CuentasNoExistentes")) >= 1 Then
                    Estatus = "*CUENTAS*"
                    Observaciones = ""
                End If
                ' Values are positional, so their order must match the grid's column order. The
                ' first value is the link text shown in the first column, the second fills
                ' ColEmpresa, and the thirteenth fills ColPoliza, which the handlers read later.
                Grid.Rows.Add(Trim(Observaciones),
                              XRs("id_Empresa"),
                              Trim(XRs("Serie")),
                              Trim(XRs("Numero")),
                              Format(XRs("Fecha"), "dd/MM/yyyy"),
                              Format(XRs("FechaCap"), "dd/MM/yyyy"),
                              Trim(Estatus),
                              Trim(XRs("Concepto")),
                              Trim(XRs("Renglones")),
                              FormatNumber(XRs("Debe"), 2),
                              FormatNumber(XRs("Haber"), 2),
                              FormatNumber(Descuadre, 2),
                              Trim(XRs("Poliza")),
                              Trim(XRs("Usuario")),
                              Format(XRs("Fum"), "dd/MM/yyyy HH:mm"))
                ' The pending count and the pink row color follow the Estatus column stored in
                ' PolizasCaptura, not the status computed above.
                If Trim(XRs("Estatus")) = "AGREGAR" Then
                    If XRs("serie") <> "*" Then
                        PolizasxActualizar = PolizasxActualizar + 1
                    End If
                Else
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Pink
                End If
                ' Rows with unknown accounts also get a lighter pink on the status cell alone, on
                ' top of any row color.
                If Trim(Estatus) = "*CUENTAS*" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.BackColor = Color.LightPink
                End If
                ' Totals add every listed voucher, balanced or not, so the last column of the
                ' totals row is the overall Haber minus Debe.
                TotalDebe = TotalDebe + XRs("Debe")
                TotalHaber = TotalHaber + XRs("Haber")
                ' Value is set before Maximum grows, so it never passes Maximum. On the first row
                ' Value is 0 and Maximum becomes 1; on the second row Value is 1 and Maximum
                ' becomes 2.
                Barra.Value = Renglon
                Renglon = Renglon + 1
                Barra.Maximum = Renglon
            End While
            If PolizasxActualizar > 0 Then
                Frm_Actualiza.Enabled = True
                Frm_Actualiza.Text = "Actualiza " & PolizasxActualizar & " Pólizas"
            End If
        End If
        Barra.Value = Barra.Maximum
        ' After the loop, Renglon holds the number of vouchers read, and the window title reports
        ' it.
        Me.Text = My.Application.Info.ProductName & " ( " & Renglon & " Polizas Pendientes Encontradas )"
        Me.Cursor = Cursors.Default
        ' The totals row is added even when the query returns nothing. That is why the grid holds
        ' at least one row after a refresh, and why a blank ColPoliza marks that row for the other
        ' handlers.
        Grid.Rows.Add("", "", "", "", "", "", "", "", "",
                      FormatNumber(TotalDebe, 2),
                      FormatNumber(TotalHaber, 2),
                      FormatNumber(TotalHaber - TotalDebe, 2),
                      "", "", "")
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow
        XRs.Close()
        XRs = Nothing
        Exit Sub
L0:
        Me.Cursor = Cursors.Default
        ' The reader may not exist yet if the error came before ExecuteReader, so it is closed
        ' only when set.
        If XRs IsNot Nothing Then XRs.Close()
        XRs = Nothing
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGrid ) ")
    End Sub

    ''' <summary>
    ''' The steps run in order: format the grid, fill the branch, serie and user combos, apply the
    ''' profile's allowed actions, then load the grid with the filters just set.
    ''' </summary>
    Private Sub frmPolizasPendientes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        On Error GoTo L0
        VOficina.btnMostrar(CmdRefrescar)
        FormateaGrid()
        pubRellenarCboSucursales(CboSucursalConsulta, True, Glb_TipoSucursales_Contabilidad)
        If CboSucursalConsulta.Items.Count > 0 Then
            CboSucursalConsulta.Text = "TODAS"
        End If
        ' The serie list depends on the company chosen in the main window, and the first entry is
        ' selected before the first query.
        pubRellenarCboSeries(CboSerie, Trim(MdiPrincipal.CboEmpresas.Text), True, Trim(CboSerie.Text))
        CboSerie.SelectedIndex = 0
        CargaUsuarios(CboUsuario, True, "Usuario")
        ' The current user is preselected only when the combo holds more than one entry; otherwise
        ' the combo keeps its single entry.
        If CboUsuario.Items.Count > 1 Then
            CboUsuario.SelectedValue = Trim(Glb_Usuario)
        End If
        ' Button permissions are evaluated only for the INCLUYENTE profile; other profiles keep
        ' the buttons as they are.
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then
            VOficina.EvaluarAcciones(Me.Name, cmdNuevo, CmdModificar, CmdConsultar, CmdEliminar)
        End If
        RellenaGrid()
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error")
    End Sub
    Private Sub frmPolizasPendientes_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><>
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><>
        On Error Resume Next
        ' Heights are derived from the form height minus the fixed frames and a 40-pixel margin at
        ' each level; On Error Resume Next ignores negative sizes while the form is very small.
        SsTab.Height = Me.Height - FrameOpciones.Height - 40
        Grid.Height = SsTab.Height - FrameConsultas.Height - 40
    End Sub

    ''' <summary>
    ''' Prepares frmCtbPoliza for a new voucher (action ALTA) with today's dates and the current
    ''' user, then shows it modally.
    ''' </summary>
    Private Sub cmdNuevo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><>
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><>
        frmCtbPoliza.CmbEmpresa.Text = Trim(Glb_Id_Empresa)
        frmCtbPoliza.TxtEstatus.Text = "CAPTURA"
        frmCtbPoliza.CmbSerie.Text = ""
        frmCtbPoliza.TxtConcepto.Text = ""
        frmCtbPoliza.DpFecha.Value = Format(Date.Today, "dd/MM/yyyy")
        frmCtbPoliza.TxtUsuario.Text = Trim(Glb_Usuario)
        frmCtbPoliza.DpFechaCaptura.Value = Format(Date.Today, "dd/MM/yyyy")
        frmCtbPoliza.TxtNomCheque.Text = ""
        frmCtbPoliza.TxtImpCheque.Text = "0"
        frmCtbPoliza.TxtAutonumSuc.Text = ""
        frmCtbPoliza.TxtAccion.Text = "ALTA"
        frmCtbPoliza.ShowDialog()
        ' Clearing the default form instance after it closes means the next use starts with fresh
        ' fields.
        frmCtbPoliza.Close()
        frmCtbPoliza = Nothing
        RellenaGrid()
    End Sub

    ''' <summary>
    ''' Loads the voucher header into the shared fields and returns -1 when found, or 0 when not
    ''' found. With Accion ACTUALIZA it also returns 0 after a message when Debe and Haber differ or
    ''' any line uses an unknown account. Other action codes only check that the voucher exists.
    ''' </summary>
    Private Function UbicaPolizaCaptura(ByVal Poliza As String, ByVal Accion As String) As Integer
        Dim Psql As String
        Dim xCmd As SqlClient.SqlCommand
        Dim xRs As SqlClient.SqlDataReader
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>

        Psql = ""
        Psql = Psql & " Select    "
        Psql = Psql & " Id_Empresa,   "
        Psql = Psql & " Id_Sucursal,  "
        Psql = Psql & " Fecha,    "
        Psql = Psql & " Serie,    "
        Psql = Psql & " numero,   "
        Psql = Psql & " Poliza,   "
        Psql = Psql & " Periodo,  "
        Psql = Psql & " Renglones,"
        Psql = Psql & " Concepto, "
        Psql = Psql & " Estatus,  "
        Psql = Psql & " (Select CoalEsce (Sum (Debe) ,0) From PolizasCapturaDet Where Poliza = P.Poliza) As Debe ,  "
        Psql = Psql & " (Select CoalEsce (Sum (Haber),0) From PolizasCapturaDet Where Poliza = P.Poliza) As Haber,  "
        ' This count looks for line accounts in cuentasctb without restricting by company, unlike
        ' the listing query.
        Psql = Psql & " (Select Coalesce (Count (*) ,0 ) From PolizasCapturaDet Where Poliza = P.Poliza And id_cuentactb Not In ( "
        Psql = Psql & " Select id_cuentactb From cuentasctb)) As CuentasNoExistentes  "
        Psql = Psql & " From PolizasCaptura P "
        Psql = Psql & " Where Poliza = @Poliza               "
        xCmd = New SqlClient.SqlCommand(Psql, Glb_cnnServer)
        xCmd.Parameters.AddWithValue("@Poliza", Poliza)
        ' A CommandTimeout of 0 lets the lookup wait without a time limit.
        xCmd.CommandTimeout = 0
        xRs = xCmd.ExecuteReader
        UbicaPolizaCaptura = 0
        If xRs.HasRows Then
            xRs.Read()
            EstatusPoliza = Trim(xRs.Item("Estatus"))
            SeriePoliza = Trim(xRs.Item("Serie"))
            EmpresaPoliza = Trim(xRs.Item("id_Empresa"))
            ' The date goes through yyyy/MM/dd text before CDate, which fixes the day and month
            ' order for the parse.
            Fecha = Format(xRs.Item("Fecha"), "yyyy/MM/dd")
            FechaPoliza = CDate(Fecha)
            SucursalPoliza = CStr(xRs.Item("id_Sucursal"))
            If Accion = "ACTUALIZA" Then
                If CDec(xRs("Debe")) <> CDec(xRs("Haber")) Then
                    xRs.Close()
                    xRs = Nothing
                    MsgBox("La cantidad del Debe y Haber dentro de la poliza son diferentes" & Chr(13) & "Verifica los asientos contables de la poliza, Imposible Actualizar Poliza ", MsgBoxStyle.Critical, "Poliza Contable Descuadrada")
                    UbicaPolizaCaptura = 0
                    Exit Function
                End If
                If CInt(xRs("CuentasNoExistentes")) >= 1 Then
                    MsgBox(xRs("CuentasNoExistentes") & " Cuentas Contables no fueron localizadas." & Chr(13) & "Verifica que todas las cuentas contables que forman parte de la poliza existan.", MsgBoxStyle.Critical, "( " & xRs("CuentasNoExistentes") & " ) Cuentas Contables de Poliza no Existen ")
                    xRs.Close()
                    xRs = Nothing
                    UbicaPolizaCaptura = 0
                    Exit Function
                End If
            End If
            ' -1 is the VB value of True, so callers can test the result as a Boolean or compare
            ' it with 0.
            UbicaPolizaCaptura = -1
        End If
        xRs.Close()
        xRs = Nothing
    End Function

    ''' <summary>
    ''' Opens the selected voucher in frmCtbPoliza with action MODIFICA and refreshes the grid
    ''' afterwards.
    ''' </summary>
    Private Sub CmdModificar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdModificar.Click
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><>
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><>

        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        Poliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColPoliza").Value.ToString)
        EmpresaPoliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColEmpresa").Value.ToString)
        ' And evaluates both sides, so the lookup runs even when Poliza is blank. A blank number,
        ' such as the totals row, skips this message and is caught by the check that follows.
        If UbicaPolizaCaptura(Poliza, "MODIFICA") = 0 And Trim(Poliza) <> "" Then
            MsgBox("La Poliza : " & Trim(Poliza) & ", No fue localizada en la base de datos, Refreca los datos e intenta de nuevo la funcion.", MsgBoxStyle.Critical, "Poliza no Localizada")
            Exit Sub
        End If
        If Trim(Poliza) = "" Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        frmCtbPoliza.CmbEmpresa.Text = EmpresaPoliza
        frmCtbPoliza.TxtPoliza.Text = Poliza
        frmCtbPoliza.TxtAccion.Text = "MODIFICA"
        frmCtbPoliza.ShowDialog()
        frmCtbPoliza.Close()
        frmCtbPoliza = Nothing
        RellenaGrid()
    End Sub

    Private Sub CmdEliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdEliminar.Click
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><>
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><>

        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        ' frmSupervisor is expected to set the shared Supervisor value to SI when it grants
        ' ELIMINAR_POLIZA_CAPTURA; any other value stops the deletion.
        frmSupervisor.txtPermisoAutorizacion.Text = "ELIMINAR_POLIZA_CAPTURA"
        frmSupervisor.ShowDialog()
        If Trim(Supervisor) <> "SI" Then
            MsgBox("No tienes permiso de realizar esta operacion 'ELIMINAR_POLIZA_CAPTURA'", MsgBoxStyle.Critical, "Permiso de Operacion 'ELIMINAR_POLIZA_CAPTURA' Denegado")
            Exit Sub
        Else
            ' The permission is used up at once, so each deletion needs a new authorization.
            Supervisor = "NO"
        End If
        Poliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColPoliza").Value.ToString)
        EmpresaPoliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColEmpresa").Value.ToString)
        If UbicaPolizaCaptura(Poliza, "ELIMINA") = 0 And Trim(Poliza) <> "" Then
            MsgBox("La Poliza : " & Trim(Poliza) & ", No fue localizada en la base de datos, Refreca los datos e intenta de nuevo la funcion.", MsgBoxStyle.Critical, "Poliza no Localizada")
            Exit Sub
        End If
        If Trim(Poliza) = "" Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        frmCtbPoliza.CmbEmpresa.Text = EmpresaPoliza
        frmCtbPoliza.TxtPoliza.Text = Poliza
        ' Deletion itself happens inside frmCtbPoliza under action BAJA; this form only selects
        ' the voucher and refreshes afterwards.
        frmCtbPoliza.TxtAccion.Text = "BAJA"
        frmCtbPoliza.ShowDialog()
        frmCtbPoliza.Close()
        frmCtbPoliza = Nothing
        RellenaGrid()
    End Sub

    ''' <summary>
    ''' Shows the selected voucher in frmCtbPoliza with action CONSULTA; no grid refresh follows.
    ''' </summary>
    Private Sub CmdConsultar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdConsultar.Click
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        Poliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColPoliza").Value.ToString)
        EmpresaPoliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColEmpresa").Value.ToString)
        If UbicaPolizaCaptura(Poliza, "CONSULTA") = 0 And Trim(Poliza) <> "" Then
            MsgBox("La Poliza : " & Trim(Poliza) & ", No fue localizada en la base de datos, Refreca los datos e intenta de nuevo la funcion.", MsgBoxStyle.Critical, "Poliza no Localizada")
            Exit Sub
        End If
        If Trim(Poliza) = "" Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        frmCtbPoliza.CmbEmpresa.Text = EmpresaPoliza
        frmCtbPoliza.TxtPoliza.Text = Poliza
        frmCtbPoliza.TxtAccion.Text = "CONSULTA"
        frmCtbPoliza.ShowDialog()
        frmCtbPoliza.Close()
        frmCtbPoliza = Nothing
    End Sub

    ''' <summary>
    ''' Exports the grid as it is shown, totals row included, after the user confirms.
    ''' </summary>
    Private Sub BtnExporta_a_Excel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExporta_a_Excel.Click
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Exportar a Excel") = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Empties the grid before closing the form.
    ''' </summary>
    Private Sub CmdSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        Grid.Rows.Clear()
        Me.Close()
    End Sub

    Private Sub CmdActualiza1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdActualiza1.Click
        BtnActualiza1Poliza()
    End Sub

    ''' <summary>
    ''' Posts the voucher in the current row through SP_ActualizaPoliza after a Yes/No prompt. This
    ''' routine neither calls UbicaPolizaCaptura nor checks the row's status. The grid is refreshed
    ''' only when posting succeeds.
    ''' </summary>
    Private Sub BtnActualiza1Poliza()
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        Poliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColPoliza").Value.ToString)
        EmpresaPoliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColEmpresa").Value.ToString)
        ' The totals row has a blank voucher number, so it stops here.
        If Trim(Poliza) = "" Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        If (MsgBox("Esta Opción actualizará solo una Póliza (" & Poliza & ") " & vbCr & "en Captura con el estatus 'AGREGAR'. " & vbCr & "Esta acción es la requerida para afectar los saldos de las Cuentas." & Chr(13) & "Desea Continuar con la Actualizacion de la Poliza ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Actualizar Póliza " & sPoliza(Poliza)) = MsgBoxResult.Yes) Then
            Me.Cursor = Cursors.WaitCursor
            Me.Text = My.Application.Info.ProductName & "Actualizando Póliza " & Poliza
            ' The shared connection returned by Glb_cnnServer is disposed just before each posting
            ' call.
            Glb_cnnServer().Dispose()
            ' A False result shows a rollback message and leaves the grid as it was.
            If False = SP_ActualizaPoliza(EmpresaPoliza.Trim, Poliza) Then
                Me.Cursor = Cursors.Default
                MsgBox("No Se Ha Completado Correctamente el Procedimiento Debido a Un Error, Revise el Error y Trate de Nuevo la Operación.", MsgBoxStyle.Critical, "Roll Back con Poliza '" & sPoliza(Poliza) & ".")
                Exit Sub
            End If
            Me.Refresh()
            Me.Cursor = Cursors.Default
            MsgBox("La Poliza  Ha Sido Actualizada Satisfactoriamente", MsgBoxStyle.Information, "'" & sPoliza(Poliza) & ".")
            RellenaGrid()
        End If
    End Sub

    ''' <summary>
    ''' Runs SP_ActualizaPoliza for each grid row in turn, counting successes and failures, then
    ''' reports the tallies and reloads the grid. A failed posting shows a message and the loop
    ''' moves on; a run-time error jumps to L0 and ends the remaining loop.
    ''' </summary>
    Private Sub CmdActualizaTodas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdActualizaTodas.Click
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        Dim Renglon As Integer
        On Error GoTo L0
        If Grid.Rows.Count < 1 Then
            MsgBox("No se encontraron Polizas para Actualizar, Refresca los Datos e Intenta de Nuevo la Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        ' Any answer other than Yes leaves the method before anything changes.
        If (MsgBox("Esta opción actualizará todas las " & PolizasxActualizar & " Pólizas en Captura mostradas con el estatus 'AGREGAR'. " & "Esta acción es la requerida para afectar los saldos de las cuentas. Desea Continuar?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Actualización de Pólizas Contables") <> vbYes) Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Me.Text = My.Application.Info.ProductName & " Actualizando Pólizas..."
        Me.Refresh()
        PolizasActualizadas = 0
        PolizasConErrores = 0
        Barra.Value = 0
        ' Maximum starts at 1 so that Value 0 is in range; the loop then raises it one step ahead
        ' of Value.
        Barra.Maximum = 1
        ' Every grid row is sent to SP_ActualizaPoliza, whatever its Estatus column shows, except the
        ' closing totals row. The prompt above quotes only the AGREGAR count.
        For Renglon = 0 To Grid.Rows.Count - 1
            Poliza = Trim(Grid.Rows(Renglon).Cells("ColPoliza").Value.ToString)
            EmpresaPoliza = Trim(Grid.Rows(Renglon).Cells("ColEmpresa").Value.ToString)
            ' A blank voucher number skips the posting but still advances the progress bar.
            If Poliza <> "" Then
                Glb_cnnServer().Dispose()
                LblEstatus.Text = "Actualizando Póliza " & Poliza
                LblEstatus.Refresh()
                ' Each voucher is posted separately, so a failure on one voucher does not stop the
                ' postings that follow.
                If False = SP_ActualizaPoliza(EmpresaPoliza.Trim, Poliza) Then
                    Me.Cursor = Cursors.Default
                    MsgBox("No Se Ha Completado Correctamente el Procedimiento Debido a Un Error, Revise el Error y Trate de Nuevo la Operación.", MsgBoxStyle.Critical, "Roll Back con Poliza '" & sPoliza(Poliza) & ".")
                    PolizasConErrores = PolizasConErrores + 1
                Else
                    PolizasActualizadas = PolizasActualizadas + 1
                End If
            End If
            ' Value trails Maximum by one on each pass; after the loop Value is set to Maximum so
            ' the bar shows full.
            Barra.Value = Renglon
            Barra.Maximum = Renglon + 1
            Barra.Refresh()
        Next
        Barra.Value = Barra.Maximum
        Me.Cursor = Cursors.Default
        MsgBox("El Proceso de Actualización de Polizas Contables ha Concluído." & vbCr & "( " & PolizasActualizadas & " ) Polizas Actualizadas Correctamente" & vbCr & "( " & PolizasConErrores & " ) Polizas Con Errores", MsgBoxStyle.Information, "Actualización de " & PolizasActualizadas & " Polizas Contables")
        RellenaGrid()
        Exit Sub
L0:
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error al Actualizar Polizas Contables")
    End Sub

    ''' <summary>
    ''' A click on the ColActualizar link posts the current row's voucher. The count of at least 2
    ''' requires a data row besides the totals row.
    ''' </summary>
    Private Sub Grid_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellContentClick
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        If Trim(UCase(Grid.Columns(e.ColumnIndex).Name)) = "COLACTUALIZAR" And Grid.Rows.Count >= 2 Then
            BtnActualiza1Poliza()
        End If
    End Sub


    ''' <summary>
    ''' The serie list is rebuilt every time the combo gets focus, so it follows the company
    ''' currently chosen in the main window, and the current text is passed along.
    ''' </summary>
    Private Sub CboSerie_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboSerie.GotFocus
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        pubRellenarCboSeries(CboSerie, Trim(MdiPrincipal.CboEmpresas.Text), True, Trim(CboSerie.Text))
    End Sub
    ''' <summary>
    ''' The branch list is rebuilt with the same arguments used at load each time the combo gets
    ''' focus.
    ''' </summary>
    Private Sub CboSucursalConsulta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboSucursalConsulta.GotFocus
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        '-<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        pubRellenarCboSucursales(CboSucursalConsulta, True, Glb_TipoSucursales_Contabilidad)
    End Sub
End Class
