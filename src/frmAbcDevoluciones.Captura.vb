' Handles the capture and query screen for IVA return movements stored in DevolucionesIVA. The
' Nuevo and Modificar buttons switch the form into edit mode by swapping which button sets and
' capture fields are enabled. Focus handlers check the supplier code and the amount fields, and
' recompute IVA and total. TraerDatosMov loads one movement for editing, and ActualizaTodos marks
' the filtered CAPTURA movements as ACTUALIZAD. Glb_cnnServer is used without being opened here,
' so ADO.NET requires it to be open already, and each reader is closed before the connection is
' reused.
Imports System.Data.SqlClient

Partial Public Class frmAbcDevoluciones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the form once: lays out the grid, puts both query combos on their first entry, and
    ''' fills the company combo. Reset depends on the company combo being filled before it runs.
    ''' </summary>
    Private Sub frmAbcDevoluciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VOficina.btnMostrar(Me.cmdRefrescar)
        FormateaGrid()
        CboTipoConsulta.SelectedIndex = 0
        CboEstatusConsulta.SelectedIndex = 0

        ' Cargo Datos de las Empresas de Trabajo
        pubRellenarCboEmpresas(cmbEmpresa, False)


    End Sub

    Private Sub frmAbcDevoluciones_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Resize errors are skipped so resizing never stops the user. The tab must be sized before
        ' the grid because the grid height is taken from it. For example, a 600-high form with a
        ' 100-high FrameOpciones gives a tab of 460, and an 80-high FrameConsultas then gives a
        ' grid of 340.
        On Error Resume Next
        SStab.Height = (Me.Height - FrameOpciones.Height - 40)
        Grid.Height = (SStab.Height - FrameConsultas.Height - 40)
    End Sub

    ''' <summary>
    ''' Looks up each column by its designer name, so renaming a column makes the form fail at load.
    ''' Text, date and status columns are centered, while the money columns (subtotal, total, IVA)
    ''' are right-aligned.
    ''' </summary>
    Private Sub FormateaGrid()
        ' Dar formato a cada columna del grid
        Grid.Columns("ColFactura").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColProveedor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFechaCobro").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFechaFact").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFechaMovto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColEmpresa").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColMovto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColCheque").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColTasa").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColEstatus").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColUsuario").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColSubTotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColImporteTotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColIvaTrasl").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25F, FontStyle.Regular)
    End Sub

    ' ------------------------------------------------------------------------------
    ' Activa Las Acciones Durante Almacenaje, Cuando Oprimen cmdNuevo o cmdModificar
    ' ------------------------------------------------------------------------------
    Private Sub ActivaAcciones()
        ' Turns on all six toolbar actions, the exact reverse of DesActivaAcciones.
        cmdNuevo.Enabled = True
        cmdModificar.Enabled = True
        cmdConsultar.Enabled = True
        cmdCancelar.Enabled = True
        CmdActualizar.Enabled = True
        cmdEliminar.Enabled = True
    End Sub

    ' ------------------------------------------------------------------------------
    ' Activa Las Opciones Durante Almacenaje, Cuando Oprimen cmdNuevo o cmdModificar
    ' ------------------------------------------------------------------------------
    Private Sub ActivaOpciones()
        cmdAceptar.Enabled = True
        cmdCancela.Enabled = True
    End Sub

    ' ------------------------------------------------------------------------------
    ' Desactiva Las Acciones Durante Almacenaje, Cuando Oprimen cmdNuevo o cmdModificar
    ' ------------------------------------------------------------------------------
    Private Sub DesActivaAcciones()
        cmdNuevo.Enabled = False
        cmdModificar.Enabled = False
        cmdConsultar.Enabled = False
        cmdCancelar.Enabled = False
        cmdEliminar.Enabled = False
        CmdActualizar.Enabled = False
    End Sub

    ' ------------------------------------------------------------------------------
    ' DesActiva Las Opciones Durante Almacenaje, Cuando Oprimen cmdNuevo o cmdModificar
    ' ------------------------------------------------------------------------------
    Private Sub DesActivaOpciones()
        cmdAceptar.Enabled = False
        cmdCancela.Enabled = False
        ' The exit button is turned off together with the save and cancel pair, and no other
        ' enable helper in this code turns it back on.
        cmdSalir.Enabled = False
    End Sub

    ''' <summary>
    ''' Makes the editable capture fields usable. The name, movement, status, date-stamp, user, Curp
    ''' and RFC boxes are not listed, so their enabled state is left as it is.
    ''' </summary>
    Private Sub ActivaControles()
        ' Datos Venta
        DpFechaMov.Enabled = True
        dpFechaFact.Enabled = True
        cmbEmpresa.Enabled = True

        ' Cliente
        txtCodProveedor.Enabled = True
        cmdBuscaProv.Enabled = True

        ' Datos Factura
        txtFactura.Enabled = True
        txtTasa.Enabled = True
        txtSubtotal.Enabled = True
        txtIVA.Enabled = True
        txtTotal.Enabled = True
        cmbTipoMov.Enabled = True
        txtCheque.Enabled = True

        dpFechaCob.Enabled = True
        txtObservaciones.Enabled = True
    End Sub

    ''' <summary>
    ''' Mirror of ActivaControles, locking the same set of fields.
    ''' </summary>
    Private Sub DesActivaControles()
        ' Datos Venta
        DpFechaMov.Enabled = False
        dpFechaFact.Enabled = False
        cmbEmpresa.Enabled = False

        ' Cliente
        txtCodProveedor.Enabled = False
        cmdBuscaProv.Enabled = False

        ' Datos Factura
        txtFactura.Enabled = False
        txtTasa.Enabled = False
        txtSubtotal.Enabled = False
        txtIVA.Enabled = False
        txtTotal.Enabled = False
        cmbTipoMov.Enabled = False
        txtCheque.Enabled = False

        dpFechaCob.Enabled = False
        txtObservaciones.Enabled = False
    End Sub

    ''' <summary>
    ''' Clears the capture tab to its defaults: today's dates, "0" amounts, every combo on its first
    ''' entry, and the control fields stamped with the current time and Glb_Usuario.
    ''' </summary>
    Private Sub Reset2()
        ' Datos Pedidos
        txtMovimiento.Text = ""
        ' The dd/MM/yyyy string from Format is converted back to a Date when it is assigned to
        ' Value.
        DpFechaMov.Value = Format(Date.Today, "dd/MM/yyyy")
        dpFechaFact.Value = Format(Date.Today, "dd/MM/yyyy")
        dpFechaCob.Value = Format(Date.Today, "dd/MM/yyyy")

        ' Datos Proveedor
        txtCodProveedor.Text = ""
        txtNomProveedor.Text = ""

        ' Datos de la Factura
        txtFactura.Text = ""
        txtSubtotal.Text = "0"
        txtIVA.Text = "0"
        txtTotal.Text = "0"
        ' SelectedIndex = 0 throws if the combo has no items, so each of these combos must be
        ' filled before a reset.
        cmbTipoMov.SelectedIndex = 0
        txtTasa.SelectedIndex = 0
        cmbEmpresa.SelectedIndex = 0
        txtCheque.Text = ""

        ' Control
        txtEstatus.Text = ""
        txtFum.Text = Format(Now, "dd/MM/yyyy HH:mm:ss")
        txtUsuario.Text = Glb_Usuario

        ' Otros
        txtObservaciones.Text = ""
        txtCurp.Text = ""
        txtRFC.Text = ""

    End Sub

    ''' <summary>
    ''' Gives the same defaults as Reset2. cmdNuevo calls this first and then overwrites the dates,
    ''' company, date stamp and status with its own values.
    ''' </summary>
    Private Sub Reset()
        ' Datos Pedidos
        txtMovimiento.Text = ""
        DpFechaMov.Value = Format(Date.Today, "dd/MM/yyyy")
        dpFechaFact.Value = Format(Date.Today, "dd/MM/yyyy")
        dpFechaCob.Value = Format(Date.Today, "dd/MM/yyyy")

        ' Datos Proveedor
        txtCodProveedor.Text = ""
        txtNomProveedor.Text = ""

        ' Datos de la Factura
        txtFactura.Text = ""
        txtSubtotal.Text = "0"
        txtIVA.Text = "0"
        txtTotal.Text = "0"
        cmbTipoMov.SelectedIndex = 0
        txtTasa.SelectedIndex = 0
        cmbEmpresa.SelectedIndex = 0
        txtCheque.Text = ""

        ' Control
        txtEstatus.Text = ""
        txtFum.Text = Format(Now, "dd/MM/yyyy HH:mm:ss")
        txtUsuario.Text = Glb_Usuario

        ' Otros
        txtObservaciones.Text = ""
        txtCurp.Text = ""
        txtRFC.Text = ""
    End Sub

    '-----------------------------------------------------------
    ' EventsGotFocus - Resalta TextBox ( On Got FOCUS , SeLecT )
    '-----------------------------------------------------------
    Private Sub txtCheque_GotFocus() Handles txtCheque.GotFocus
        ' Selects all the text on entry, so typing replaces the cheque number instead of adding to
        ' it.
        With txtCheque
            .SelectionStart = 0
            .SelectionLength = Len(.Text)
        End With
    End Sub

    Private Sub txtChequeConsulta_GotFocus() Handles txtChequeConsulta.GotFocus
        With txtChequeConsulta
            .SelectionStart = 0
            .SelectionLength = Len(.Text)
        End With
    End Sub

    Private Sub txtCodProveedor_GotFocus(sender As Object, e As EventArgs) Handles txtCodProveedor.GotFocus
        pubResalta(txtCodProveedor)
    End Sub

    Private Sub txtCodProveedor_LostFocus() Handles txtCodProveedor.LostFocus
        ' When BtnCancelar is True the lookup is skipped entirely. A non-numeric code such as
        ' "12A" clears both the code and the name. A numeric code such as " 45" is trimmed and
        ' then looked up.
        If BtnCancelar = False Then
            If IsNumeric(txtCodProveedor.Text) = False Then
                txtCodProveedor.Text = ""
                txtNomProveedor.Text = ""
            Else
                txtNomProveedor.Text = DatosProveedorRfc(Trim(txtCodProveedor.Text))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the supplier's name, or "NO LOCALIZADO" when no row matches. If several rows match,
    ''' the last one read wins. Only while inserting or modifying does it also fill txtCurp from the
    ''' Email column and txtRFC from RFC. In that case, a blank RFC opens frmActualizarRFC modally
    ''' with the code already filled in, and focus then returns to the code box.
    ''' </summary>
    Private Function DatosProveedorRfc(ByVal Num As String) As String
        On Error GoTo Falla
        Dim Sql As String = ""

        Sql = Sql + " Select Nombre,Rfc,Email "
        Sql = Sql + " From Proveedores Where Proveedor = @Proveedor"

        Dim BdComando As New SqlCommand(Sql, Glb_cnnServer)
        BdComando.Parameters.AddWithValue("@Proveedor", UCase(Num))
        Dim BdRead As SqlDataReader = BdComando.ExecuteReader

        ' This default is set before reading, so an empty result still gives a readable value.
        DatosProveedorRfc = "NO LOCALIZADO"
        If BdRead.HasRows Then
            Do While BdRead.Read
                DatosProveedorRfc = Trim(BdRead("Nombre"))

                ' Pedir RFC cuando no este en los datos del Proveedor
                If (AccionDevoluciones = Accion.Insertar) Or (AccionDevoluciones = Accion.Modificar) Then
                    If Len(Trim(BdRead("RFC"))) = 0 Then
                        frmActualizarRFC.txtCodProveedor.Text = txtCodProveedor.Text
                        frmActualizarRFC.ShowDialog()
                        txtCodProveedor.Focus()
                    End If

                    txtCurp.Text = Trim(BdRead("Email"))
                    txtRFC.Text = Trim(BdRead("RFC"))
                End If
            Loop
        End If

        ' The reader is closed before returning because the shared connection cannot run another
        ' command while a reader is open on it.
        BdRead.Close()
        BdRead = Nothing

        Exit Function
' A failure closes the reader and returns ERROR, so the name box shows ERROR rather than
' staying blank.
Falla:
        DatosProveedorRfc = "ERROR"
        If Not BdRead Is Nothing Then BdRead.Close()
        BdRead = Nothing
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( DatosProveedorRfc )")
    End Function

    Private Sub txtFactura_GotFocus() Handles txtFactura.GotFocus
        pubResalta(txtFactura)
    End Sub

    Private Sub txtIVA_GotFocus() Handles txtIVA.GotFocus
        pubResalta(txtIVA)
    End Sub

    Private Sub txtIVA_LostFocus() Handles txtIVA.LostFocus
        ' Any non-numeric IVA zeroes all three amounts, not only IVA. A numeric IVA is kept as
        ' typed and the total is not recomputed.
        If IsNumeric(txtIVA.Text) = False Then
            txtIVA.Text = "0"
            txtSubtotal.Text = "0"
            txtTotal.Text = "0"
        End If
    End Sub

    Private Sub txtObservaciones_GotFocus() Handles txtObservaciones.GotFocus
        pubResalta(txtObservaciones)
    End Sub

    Private Sub txtObservaciones_LostFocus() Handles txtObservaciones.LostFocus
        ' Observaciones is the last capture field, so leaving it moves focus straight to the
        ' accept button.
        cmdAceptar.Focus()
    End Sub

    Private Sub txtProveedor_GotFocus() Handles txtProveedor.GotFocus
        pubResalta(txtProveedor)
    End Sub

    Private Sub txtProveedor_LostFocus() Handles txtProveedor.LostFocus
        ' This is the supplier filter on the query tab, separate from the capture code box. Its
        ' looked-up name goes to txtProveedorConsulta, and lookup errors are skipped.
        On Error Resume Next
        If IsNumeric(txtProveedor.Text) = False Then
            txtProveedor.Text = ""
            txtProveedorConsulta.Text = ""
        Else
            txtProveedorConsulta.Text = TraeProveedor(Trim(txtProveedor.Text), "", "PROVEEDOR")
        End If
    End Sub

    Private Sub txtSubtotal_GotFocus() Handles txtSubtotal.GotFocus
        pubResalta(txtSubtotal)
    End Sub

    Private Sub txtSubtotal_LostFocus() Handles txtSubtotal.LostFocus
        ' Works out IVA and total from the subtotal and the rate, where the rate is a percentage.
        ' For example, a rate of 16 and a subtotal of 12345.678 give 0.16, then IVA 1975.30848
        ' shown as "1,975.31", then a total of 12345.678 + 1975.31 shown as "14,320.99".
        On Error Resume Next
        Dim Tasa As Double

        ' With a non-numeric rate the CDbl below raises, Resume Next skips it, and Tasa stays 0.
        ' The IVA and total therefore end up as "0" as well.
        If IsNumeric(txtTasa.Text) = False Then
            txtSubtotal.Text = "0"
            txtIVA.Text = "0"
            txtTotal.Text = "0"
        End If

        If IsNumeric(txtSubtotal.Text) = False Then
            txtSubtotal.Text = "0"
            txtIVA.Text = "0"
            txtTotal.Text = "0"
        End If

        Tasa = CDbl(txtTasa.Text) / 100

        ' The total adds the rounded IVA text back in, not the exact product, so it matches what
        ' is shown on screen.
        txtIVA.Text = Format(CDbl(txtSubtotal.Text) * Tasa, "#,##0.##")
        txtTotal.Text = Format(CDbl(txtSubtotal.Text) + CDbl(txtIVA.Text), "#,##0.##")
    End Sub

    Private Sub txtTotal_GotFocus() Handles txtTotal.GotFocus
        pubResalta(txtTotal)
    End Sub

    Private Sub txtTotal_LostFocus() Handles txtTotal.LostFocus
        ' A non-numeric total resets all three amounts. A numeric total is accepted as it is,
        ' without being checked against the subtotal and IVA.
        If IsNumeric(txtTotal.Text) = False Then
            txtIVA.Text = "0"
            txtSubtotal.Text = "0"
            txtTotal.Text = "0"
        End If
    End Sub

    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click
        ' The mode is set first because DatosProveedorRfc reads it to decide whether to fill RFC
        ' data and ask for a missing RFC. Reset runs before the overrides below; done the other
        ' way round, it would wipe them out.
        AccionDevoluciones = Accion.Insertar
        DesActivaAcciones()
        ActivaOpciones()
        ActivaControles()
        Reset()

        SStab.SelectedTab = TabCaptura

        txtUsuario.Text = Glb_Usuario
        ' A new movement takes its dates from the end of the query date range, not from today.
        dpFechaFact.Value = dpFechaFin.Value
        DpFechaMov.Value = dpFechaFin.Value
        cmbEmpresa.Text = Glb_Id_Empresa
        ' Only the date is stamped here, while Reset wrote the date and time.
        txtFum.Text = Format(Date.Today, "dd/MM/yyyy")
        txtEstatus.Text = "CAPTURA"
        cmbEmpresa.Text = Glb_Id_Empresa
        Me.Text = My.Application.Info.ProductName & " ( Nuevo Movimiento )"
        DpFechaMov.Focus()
    End Sub

    Private Sub cmdModificar_Click(sender As Object, e As EventArgs) Handles cmdModificar.Click
        ' Refuses to edit when the grid has no rows.
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Celda Invalida")
            Return
        End If

        ' AccionDevoluciones is set before the status check, so it stays Modificar even when the
        ' edit is refused below.
        AccionDevoluciones = Accion.Modificar
        EstatusMov = Convert.ToString(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColEstatus").Value)
        ' "ACTUALIZAD" is the same ten-character status that ActualizaTodos writes. Movements in
        ' that status or in CANCELADO are locked, and every other status, including CAPTURA, can
        ' be edited.
        Select Case UCase(EstatusMov)
            Case "ACTUALIZAD"
                MsgBox("El Movimiento Seleccionado ya Ha Sido Actualizado, No Es Posible Modificarlo", MsgBoxStyle.Critical, "Movimiento Actualizado")
                Return
            Case "CANCELADO"
                MsgBox("El Movimiento Esta Cancelado, No es Posible Modificarlo", MsgBoxStyle.Critical, "Movimiento Cancelado")
                Return
        End Select

        NumMovimiento = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovto").Value.ToString

        ' The form switches to edit mode only after the record is found. Otherwise the controls
        ' and tab are left untouched.
        If TraerDatosMov(NumMovimiento) Then
            ActivaControles()
            SStab.SelectedTab = TabCaptura
            ActivaOpciones()
            DesActivaAcciones()
            Me.Text = My.Application.Info.ProductName & " ( Modificar Movimiento )"
        Else
            MsgBox("El Movimiento Seleccionado No Ha Sido Localizado, Refresca Los Datos e Intenta de Nuevo la Funcion", MsgBoxStyle.Critical, "Movimiento no Localizado")
        End If
    End Sub

    ''' <summary>
    ''' Loads one movement into the capture fields and returns True when at least one row was read.
    ''' The inner join on Proveedores means that a movement whose supplier row is missing returns
    ''' nothing, and the result is False. There is no Catch, so a field that fails to convert raises
    ''' to the caller, while Finally still closes the reader.
    ''' </summary>
    Public Function TraerDatosMov(ByVal Movto As String) As Boolean
        Dim SqlQuery As String = ""

        ' The trailing spaces in each fragment keep the concatenated words apart and have no
        ' effect on the query.
        SqlQuery = SqlQuery + " Select M.Movimiento,          "
        SqlQuery = SqlQuery + " M.Empresa,                    "
        SqlQuery = SqlQuery + " M.FechaMov,                   "
        SqlQuery = SqlQuery + " M.FechaFact,                  "
        SqlQuery = SqlQuery + " M.Factura,                    "
        SqlQuery = SqlQuery + " M.Proveedor,                  "
        SqlQuery = SqlQuery + " P.Nombre as NomProveedor,     "
        SqlQuery = SqlQuery + " M.Tasa,                       "
        SqlQuery = SqlQuery + " M.Subtotal,                   "
        SqlQuery = SqlQuery + " M.IVA,                        "
        SqlQuery = SqlQuery + " M.Total,                      "
        SqlQuery = SqlQuery + " M.Cheque,                     "
        SqlQuery = SqlQuery + " M.FechaCob,                   "
        SqlQuery = SqlQuery + " M.TipoMov,                    "
        SqlQuery = SqlQuery + " P.Email as Curp,              "
        SqlQuery = SqlQuery + " P.RFC,                        "
        SqlQuery = SqlQuery + " M.Observaciones,              "
        SqlQuery = SqlQuery + " M.Estatus,                    "
        SqlQuery = SqlQuery + " M.Fum,                        "
        SqlQuery = SqlQuery + " M.id_Usuario                  "
        SqlQuery = SqlQuery + " From DevolucionesIVA M,       "
        SqlQuery = SqlQuery + " Proveedores P                 "
        SqlQuery = SqlQuery + " Where M.Proveedor = P.Proveedor       "
        SqlQuery = SqlQuery + " And Movimiento    = @Movimiento   "

        Dim BdComando As New SqlCommand(SqlQuery, Glb_cnnServer)
        BdComando.Parameters.AddWithValue("@Movimiento", Movto)
        Dim BdRead As SqlDataReader = BdComando.ExecuteReader
        Try

        TraerDatosMov = False
        If BdRead.HasRows Then
            Do While BdRead.Read
                txtMovimiento.Text = Trim(BdRead("Movimiento"))
                cmbEmpresa.Text = Trim(BdRead("Empresa"))
                DpFechaMov.Value = Trim(BdRead("FechaMov"))
                dpFechaFact.Value = Trim(BdRead("FechaFact"))
                txtFactura.Text = BdRead("Factura")
                txtCodProveedor.Text = BdRead("Proveedor")
                txtNomProveedor.Text = Trim(BdRead("NomProveedor"))
                txtCurp.Text = Trim(BdRead("Curp"))
                txtRFC.Text = Trim(BdRead("RFC"))
                txtTasa.Text = BdRead("Tasa")
                txtSubtotal.Text = BdRead("SubTotal")
                txtIVA.Text = Trim(BdRead("IVA"))
                txtTotal.Text = Trim(BdRead("Total"))
                txtCheque.Text = Trim(BdRead("Cheque"))
                cmbTipoMov.Text = Trim(BdRead("TipoMov"))
                ' The collection date and Fum are formatted to dd/MM/yyyy, so Fum shows without
                ' its time.
                dpFechaCob.Value = Format(BdRead("FechaCob"), "dd/MM/yyyy")
                txtObservaciones.Text = Trim(BdRead("Observaciones"))

                ' Control
                txtEstatus.Text = BdRead("Estatus")
                txtFum.Text = Format(BdRead("Fum"), "dd/MM/yyyy")
                txtUsuario.Text = BdRead("id_Usuario")

                TraerDatosMov = True
            Loop
        End If

        Finally
        BdRead.Close()
        BdRead = Nothing
        End Try
    End Function

    Private Function ActualizaTodos() As Boolean
        Dim SqlQuery As String = ""
        Dim BdComando As New SqlCommand()

        SqlQuery = SqlQuery + " Update DevolucionesIva        "
        SqlQuery = SqlQuery + " Set Estatus = 'ACTUALIZAD'    "
        SqlQuery = SqlQuery + " Where Movimiento >=1          "
        SqlQuery = SqlQuery + " And FechaMov >= @FechaIni "
        ' Both range dates are sent as yyyy/MM/dd text for SQL Server to compare with FechaMov,
        ' and both ends are inclusive.
        BdComando.Parameters.AddWithValue("@FechaIni", Format(dpFechaIni.Value, "yyyy/MM/dd"))
        SqlQuery = SqlQuery + " And FechaMov <= @FechaFin "
        BdComando.Parameters.AddWithValue("@FechaFin", Format(dpFechaFin.Value, "yyyy/MM/dd"))

        ' The supplier filter is applied only when that text is numeric. Non-numeric text leaves
        ' it out, so the update covers all suppliers.
        If (Len(txtProveedor.Text) >= 1) And (IsNumeric(txtProveedor.Text) = True) Then
            SqlQuery = SqlQuery + " And Proveedor=@Proveedor "
            BdComando.Parameters.AddWithValue("@Proveedor", Trim(txtProveedor.Text))
        End If

        If Len(txtFacturaConsulta.Text) >= 1 Then
            SqlQuery = SqlQuery + " And Factura=@Factura "
            BdComando.Parameters.AddWithValue("@Factura", Trim(txtFacturaConsulta.Text))
        End If

        If Len(txtChequeConsulta.Text) >= 1 Then
            SqlQuery = SqlQuery + " And Cheque=@Cheque "
            BdComando.Parameters.AddWithValue("@Cheque", Trim(txtChequeConsulta.Text))
        End If

        SqlQuery = SqlQuery + " And Estatus ='CAPTURA' "

        If UCase(Trim(CboTipoConsulta.Text)) <> "TODOS" Then
            SqlQuery = SqlQuery + " And TipoMov = @TipoMov"
            BdComando.Parameters.AddWithValue("@TipoMov", Trim(CboTipoConsulta.Text))
        End If

        ' The company comes from Glb_Id_Empresa, not from cmbEmpresa.
        SqlQuery = SqlQuery + " And Empresa = @Empresa"
        BdComando.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))

        BdComando.CommandText = SqlQuery
        ' The command was created without a connection, so one has to be attached here before
        ' running it.
        BdComando.Connection = Glb_cnnServer

        BdComando.ExecuteNonQuery()
        ActualizaTodos = True
    End Function
End Class
