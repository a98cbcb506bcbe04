' Lists the records of the DevolucionesIva table in a grid and drives changes to them. RellenaGrid
' joins each record to its supplier, applies the on-screen filters plus the current company, and
' appends a totals row. The write functions insert, edit, change the status of, or delete one
' record by its Movimiento, and report failure through a message box and a False result. The
' button handlers read the status and number of the selected grid row into the form-level fields
' AccionDevoluciones, EstatusMov and NumMovimiento, check the status, load the record with
' TraerDatosMov, and move to the capture tab. The status values used here are CAPTURA, ACTUALIZAD
' and CANCELADO.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Partial Public Class frmAbcDevoluciones
    Inherits Form

    ''' <summary>
    ''' Builds the filtered query, clears the grid, adds one row per record, sums the amounts as it
    ''' reads, and then adds a yellow totals row. On any error the handler closes the reader,
    ''' restores the cursor and shows the message. Rows added before the error stay in the grid, and
    ''' no totals row is added.
    ''' </summary>
    Private Sub RellenaGrid()
        On Error GoTo Err_RellenaGrid

        Dim Sql As String = ""
        Sql = Sql & " Select M.Movimiento,      "
        Sql = Sql & " M.Empresa,    "
        Sql = Sql & " M.FechaMov,   "
        Sql = Sql & " M.FechaFact,  "
        Sql = Sql & " M.Factura,    "
        Sql = Sql & " P.Proveedor,              "
        Sql = Sql & " P.Nombre as NomProveedor, "
        Sql = Sql & " Tasa,                     "
        Sql = Sql & " Convert(Float,M.Subtotal,2) As SubTotal, "
        Sql = Sql & " M.IVA,        "
        Sql = Sql & " M.Total,      "
        Sql = Sql & " M.Cheque,     "
        Sql = Sql & " M.FechaCob,   "
        Sql = Sql & " M.TipoMov,                "
        ' The supplier's Email is returned under the alias Curp, so the grid's Curp column shows
        ' the email value.
        Sql = Sql & " P.Email As Curp,          "
        Sql = Sql & " P.RFC,                    "
        Sql = Sql & " M.Observaciones,          "
        Sql = Sql & " M.Estatus,                "
        Sql = Sql & " M.Fum,                    "
        Sql = Sql & " M.id_Usuario              "
        Sql = Sql & " From DevolucionesIVA M,   "
        Sql = Sql & " Proveedores P             "
        Sql = Sql & " Where M.Proveedor = P.Proveedor   "
        ' Both date bounds are inclusive and are embedded as yyyy/MM/dd literals taken from the
        ' two date pickers.
        Sql = Sql & " And M.FechaMov >= '" & Format(dpFechaIni.Value, "yyyy/MM/dd") & "' "
        Sql = Sql & " And M.FechaMov <= '" & Format(dpFechaFin.Value, "yyyy/MM/dd") & "' "

        ' The supplier filter applies only to numeric input, so "12A" adds no supplier condition
        ' and all suppliers are listed.
        If Len(txtProveedor.Text) >= 1 And IsNumeric(txtProveedor.Text) Then
            Sql = Sql & " And M.Proveedor=@Proveedor "
        End If

        If Len(txtFacturaConsulta.Text) >= 1 Then
            Sql = Sql & " And M.Factura=@Factura "
        End If

        If Len(txtChequeConsulta.Text) >= 1 Then
            Sql = Sql & " And M.Cheque=@Cheque "
        End If

        If UCase(Trim(CboEstatusConsulta.Text)) <> "TODOS" Then
            Sql = Sql & " And M.Estatus =@Estatus "
        End If

        If UCase(Trim(CboTipoConsulta.Text)) <> "TODOS" Then
            Sql = Sql & " And M.TipoMov = @TipoMov"
        End If

        ' The company condition is always present, so only records of Glb_Id_Empresa are shown,
        ' oldest FechaMov first.
        Sql = Sql & " And M.Empresa = @Empresa"
        Sql = Sql & " Order By M.FechaMov Asc"

        Grid.Rows.Clear()
        Me.Cursor = Cursors.WaitCursor


        Dim SubTotal As Decimal = 0
        Dim IVA As Decimal = 0
        Dim Total As Decimal = 0

        Dim I As Int32 = 0
        ' All six parameters are always added. A parameter whose clause was not appended to the
        ' text is simply never referenced by the query.
        Dim Cmd As New SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Proveedor", Trim(txtProveedor.Text))
        Cmd.Parameters.AddWithValue("@Factura", Trim(txtFacturaConsulta.Text))
        Cmd.Parameters.AddWithValue("@Cheque", Trim(txtChequeConsulta.Text))
        Cmd.Parameters.AddWithValue("@Estatus", Trim(CboEstatusConsulta.Text))
        Cmd.Parameters.AddWithValue("@TipoMov", Trim(CboTipoConsulta.Text))
        Cmd.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))
        Dim Rsd As SqlDataReader = Nothing
        Rsd = Cmd.ExecuteReader()
        If Rsd.HasRows Then
            Do While Rsd.Read
                ' The column order matters: Tasa is index 9, and SubTotal, IVA and Total are
                ' indexes 10, 11 and 12, which the totals row below lines up with.
                Grid.Rows.Add(Rsd!Movimiento,
                              Trim(Rsd!Empresa),
                              Format(Rsd!FechaMov, "dd/MM/yyyy"),
                              Format(Rsd!FechaFact, "dd/MM/yyyy"),
                              Trim(Rsd!Factura),
                              Trim(Rsd!Proveedor),
                              Trim(Rsd!NomProveedor),
                              Trim(Rsd!Rfc),
                              Trim(Rsd!Cheque),
                              FormatNumber(Rsd!Tasa, 0),
                              FormatNumber(Rsd!SubTotal, 2),
                              FormatNumber(Rsd!IVA, 2),
                              FormatNumber(Rsd!Total, 2),
                              Trim(Rsd!TipoMov),
                              Format(Rsd!FechaCob, "dd/MM/yyyy"),
                              Trim(Rsd!Curp),
                              Trim(Rsd!Observaciones),
                              Trim(Rsd!Estatus),
                              Format(Rsd!Fum, "dd/MM/yyyy HH:mm:ss"),
                              Trim(Rsd!id_Usuario))

                ' CAPTURA rows are painted green and CANCELADO rows pink. Any other status keeps
                ' the default color.
                Select Case Trim(Rsd!Estatus)
                    Case "CAPTURA" : Grid.Rows(I).DefaultCellStyle.BackColor = Color.LawnGreen
                    Case "CANCELADO" : Grid.Rows(I).DefaultCellStyle.BackColor = Color.LightPink
                End Select

                ' The sums use the raw reader values, not the formatted strings. For example, rows
                ' of 100.00 and 50.50 give a SubTotal of 150.50.
                SubTotal = SubTotal + Rsd!SubTotal
                IVA = IVA + Rsd!Iva
                Total = Total + Rsd!Total
                ' The bar's Value is set to the current index before Maximum is raised to the row
                ' count. After the first row Value is 0 and Maximum is 1, and after the second
                ' Value is 1 and Maximum is 2, so Value never exceeds Maximum.
                Barra.Value = I
                I = I + 1
                Barra.Maximum = I
            Loop
        End If
        Barra.Value = Barra.Maximum
        Rsd.Close()
        Rsd = Nothing

        ' The count in the title is I, which excludes the totals row added next.
        Me.Text = My.Application.Info.ProductName & " ( " & I & " Registros Encontrados )"
        Me.Cursor = Cursors.Default

        ' Ten empty cells push the three totals into columns 10 to 12, under SubTotal, IVA and
        ' Total.
        Grid.Rows.Add("", "", "", "", "", "", "", "", "", "", FormatNumber(SubTotal, 2), FormatNumber(IVA, 2), FormatNumber(Total, 2))
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow

        ' Leaving here keeps the normal path from falling into the error handler.
        Exit Sub
Err_RellenaGrid:
        If Rsd IsNot Nothing AndAlso Not Rsd.IsClosed Then Rsd.Close()
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error (RellenaGrid)")
    End Sub

    ''' <summary>
    ''' Opens the selected record read-only. Loading comes first, so a record that is no longer in
    ''' the table reports "not located" whatever its status.
    ''' </summary>
    Private Sub cmdConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConsultar.Click
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        AccionDevoluciones = Accion.Consultar
        ' The status and number come from the row of the current cell, not from any wider
        ' selection.
        EstatusMov = Convert.ToString(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColEstatus").Value)
        NumMovimiento = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovto").Value.ToString()
        If TraerDatosMov(NumMovimiento) Then
            Select Case UCase(EstatusMov)
                Case "ACTUALIZADO"
                    MsgBox("El Movimiento Seleccionado ya Ha Sido Actualizado, No Es Posible Modificarlo", MsgBoxStyle.Critical, "Movimiento Actualizado")
                    Exit Sub
                Case "CANCELADO"
                    MsgBox("El Movimiento Esta Cancelado, No es Posible Modificarlo", MsgBoxStyle.Critical, "Movimiento Cancelado")
                    Exit Sub
                Case Else
                    ' For the remaining statuses, the inputs are disabled, the capture tab is
                    ' shown, and the option buttons are swapped in for the action buttons.
                    DesActivaControles()
                    SStab.SelectedTab = TabCaptura
                    ActivaOpciones()
                    DesActivaAcciones()
                    Me.Text = My.Application.Info.ProductName & " ( Consultando Movimiento )"
            End Select
        Else
            MsgBox("El Movimiento Seleccionado No Ha Sido Localizado, Refresca Los Datos e Intenta de Nuevo la Funcion", MsgBoxStyle.Critical, "Movimiento no Localizado")
        End If
    End Sub

    ''' <summary>
    ''' Inserts a new record from the capture controls and returns True when the command runs. Any
    ''' conversion or database error returns False after showing the message.
    ''' </summary>
    Public Function InsertaMovimiento() As Boolean
        On Error GoTo Err_Inserta
        Dim Sql As String = ""

        Sql = Sql & " Insert Into       "
        Sql = Sql & " DevolucionesIva   "
        Sql = Sql & " (FechaMov,        "
        Sql = Sql & " FechaFact,        "
        Sql = Sql & " Empresa,          "
        Sql = Sql & " Proveedor,        "
        Sql = Sql & " Factura,          "
        Sql = Sql & " Tasa,             "
        Sql = Sql & " SubTotal,         "
        Sql = Sql & " Iva,              "
        Sql = Sql & " Total,            "
        Sql = Sql & " TipoMov,          "
        Sql = Sql & " Cheque,           "
        Sql = Sql & " FechaCob,         "
        Sql = Sql & " Observaciones,    "
        Sql = Sql & " Estatus,          "
        Sql = Sql & " Fum,              "
        Sql = Sql & " Id_Usuario)       "
        Sql = Sql & " Values            "
        ' Dates are embedded as yyyy/MM/dd literals. The CDbl calls make non-numeric amount text
        ' fail here and reach the handler before anything is sent.
        Sql = Sql & " ('" & Format(DpFechaMov.Value, "yyyy/MM/dd") & "',"
        Sql = Sql & " '" & Format(dpFechaFact.Value, "yyyy/MM/dd") & "',"
        Sql = Sql & " @Empresa,"
        Sql = Sql & " @Proveedor,"
        Sql = Sql & " @Factura,"
        Sql = Sql & " '" & CDbl(txtTasa.Text) & "',"
        Sql = Sql & " '" & CDbl(txtSubtotal.Text) & "',"
        Sql = Sql & " '" & CDbl(txtIVA.Text) & "',"
        Sql = Sql & " '" & CDbl(txtTotal.Text) & "',"
        Sql = Sql & " @TipoMov,"
        Sql = Sql & " @Cheque,"
        Sql = Sql & " '" & Format(dpFechaCob.Value, "yyyy/MM/dd") & "',"
        Sql = Sql & " @Observaciones,"
        Sql = Sql & " @Estatus,"
        ' Fum is stamped from the client clock at the moment of insertion.
        Sql = Sql & " '" & Format(Date.Now, "yyyy/MM/dd HH:mm:ss") & "',"
        Sql = Sql & " @Usuario)"
        Dim Cmd As New SqlCommand(Sql, Glb_cnnServer)
        ' Empresa, TipoMov, Observaciones and Estatus are stored uppercased and trimmed.
        Cmd.Parameters.AddWithValue("@Empresa", UCase(Trim(cmbEmpresa.Text)))
        Cmd.Parameters.AddWithValue("@Proveedor", Trim(txtCodProveedor.Text))
        Cmd.Parameters.AddWithValue("@Factura", Trim(txtFactura.Text))
        Cmd.Parameters.AddWithValue("@TipoMov", UCase(Trim(cmbTipoMov.Text)))
        Cmd.Parameters.AddWithValue("@Cheque", Trim(txtCheque.Text))
        Cmd.Parameters.AddWithValue("@Observaciones", UCase(Trim(txtObservaciones.Text)))
        Cmd.Parameters.AddWithValue("@Estatus", Trim(UCase(txtEstatus.Text)))
        Cmd.Parameters.AddWithValue("@Usuario", Trim(Glb_Usuario))
        Cmd.ExecuteNonQuery()
        ' Returning here keeps a successful insert from falling into the handler, which would set
        ' the result to False.
        Return True
Err_Inserta:
        InsertaMovimiento = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error (InsertaMovimiento)")
    End Function

    ''' <summary>
    ''' Rewrites every editable column of the record with the given Movimiento and refreshes Fum and
    ''' id_Usuario. Here only Empresa is uppercased, while the other texts keep the case they were
    ''' typed in.
    ''' </summary>
    Private Function ModificaMovimiento(ByVal Movimiento As String) As Boolean
        On Error GoTo Err_ModificaMovimiento
        Dim Sql As String = ""

        Sql = Sql & " Update DevolucionesIva Set "
        Sql = Sql & " FechaMov      = '" & Format(DpFechaMov.Value, "yyyy/MM/dd") & "',     "
        Sql = Sql & " FechaFact     = '" & Format(dpFechaFact.Value, "yyyy/MM/dd") & "',    "
        Sql = Sql & " Empresa       = @Empresa,   "
        Sql = Sql & " Proveedor     = @Proveedor,     "
        Sql = Sql & " Factura       = @Factura,          "
        Sql = Sql & " Tasa          = '" & CDbl(txtTasa.Text) & "',             "
        Sql = Sql & " Subtotal      = '" & CDbl(txtSubtotal.Text) & "',         "
        Sql = Sql & " IVA           = '" & CDbl(txtIVA.Text) & "',              "
        Sql = Sql & " Total         = '" & CDbl(txtTotal.Text) & "',            "
        Sql = Sql & " TipoMov       = @TipoMov,          "
        Sql = Sql & " Cheque        = @Cheque,           "
        Sql = Sql & " FechaCob      = '" & Format(dpFechaCob.Value, "yyyy/MM/dd") & "', "
        Sql = Sql & " Observaciones = @Observaciones,    "
        Sql = Sql & " Estatus       = @Estatus,          "
        Sql = Sql & " Fum           = '" & Format(Date.Now, "yyyy/MM/dd HH:mm:ss") & "',"
        Sql = Sql & " id_Usuario    = @Usuario"
        ' If no record matches, the update affects zero rows and the function still returns True.
        Sql = Sql & " Where Movimiento   = @Movimiento"
        Dim Cmd As New SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Empresa", UCase(Trim(cmbEmpresa.Text)))
        Cmd.Parameters.AddWithValue("@Proveedor", Trim(txtCodProveedor.Text))
        Cmd.Parameters.AddWithValue("@Factura", Trim(txtFactura.Text))
        Cmd.Parameters.AddWithValue("@TipoMov", Trim(cmbTipoMov.Text))
        Cmd.Parameters.AddWithValue("@Cheque", Trim(txtCheque.Text))
        Cmd.Parameters.AddWithValue("@Observaciones", Trim(txtObservaciones.Text))
        Cmd.Parameters.AddWithValue("@Estatus", Trim(txtEstatus.Text))
        Cmd.Parameters.AddWithValue("@Usuario", Trim(Glb_Usuario))
        Cmd.Parameters.AddWithValue("@Movimiento", Trim(Movimiento))
        Cmd.ExecuteNonQuery()
        Return True
Err_ModificaMovimiento:
        ModificaMovimiento = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( ModificaMovimiento )")
    End Function

    ''' <summary>
    ''' Marks a record with the status ACTUALIZAD, which is the exact value cmdActualizar_Click
    ''' rejects on a second attempt.
    ''' </summary>
    Private Function ActualizaMovimiento(ByVal Movimiento As String) As Boolean
        On Error GoTo Err_Actualizar
        Dim Sql As String = ""

        Sql = Sql & " Update DevolucionesIva        "
        Sql = Sql & " Set Estatus = 'ACTUALIZAD'    "
        Sql = Sql & " Where Movimiento = @Movimiento"
        Dim Cmd As New SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Movimiento", Trim(Movimiento))
        Cmd.ExecuteNonQuery()
        Return True
Err_Actualizar:
        ActualizaMovimiento = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error (ActualizaMovimiento)")
    End Function

    ''' <summary>
    ''' Deletes the record by number. A number with no match still returns True because the row
    ''' count is not checked.
    ''' </summary>
    Private Function EliminaMovimiento(ByVal Movimiento As String) As Boolean
        On Error GoTo Err_EliminaMovimiento
        Dim Sql As String = ""

        Sql = Sql & " Delete DevolucionesIva "
        Sql = Sql & " Where Movimiento = @Movimiento"
        Dim Cmd As New SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Movimiento", Trim(Movimiento))
        Cmd.ExecuteNonQuery()
        Return True
Err_EliminaMovimiento:
        EliminaMovimiento = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error (EliminaMovimiento)")
    End Function

    ''' <summary>
    ''' Returns a record to CAPTURA, the status RellenaGrid paints green.
    ''' </summary>
    Private Function DesActualizaMovimiento(ByVal Movimiento As String) As Boolean
        On Error GoTo Err_DesActualizar
        Dim Sql As String = ""

        Sql = Sql & " Update DevolucionesIva    "
        Sql = Sql & " Set Estatus = 'CAPTURA'   "
        Sql = Sql & " Where Movimiento = @Movimiento"
        Dim Cmd As New SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Movimiento", Trim(Movimiento))
        Cmd.ExecuteNonQuery()
        Return True
Err_DesActualizar:
        DesActualizaMovimiento = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error (DesActualizaMovimiento)")
    End Function

    ''' <summary>
    ''' Sets CANCELADO, the only status from which cmdEliminar_Click lets a record be deleted.
    ''' </summary>
    Private Function CancelaMovimiento(ByVal Movimiento As String) As Boolean
        On Error GoTo Err_CancelaMovimiento
        Dim Sql As String = ""

        Sql = Sql & " Update DevolucionesIva    "
        Sql = Sql & " Set Estatus = 'CANCELADO' "
        Sql = Sql & " Where Movimiento = @Movimiento"
        Dim Cmd As New SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Movimiento", Trim(Movimiento))
        Cmd.ExecuteNonQuery()
        Return True
Err_CancelaMovimiento:
        CancelaMovimiento = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error (CancelaMovimiento)")
    End Function

    ''' <summary>
    ''' Re-runs the query with the filters as they are currently set.
    ''' </summary>
    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        Call RellenaGrid()
    End Sub

    ''' <summary>
    ''' Starts a deletion. Unlike the consult path, the status is checked before the record is
    ''' loaded, so non-cancelled records are rejected without a database read.
    ''' </summary>
    Private Sub cmdEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEliminar.Click
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        AccionDevoluciones = Accion.Eliminar
        EstatusMov = Convert.ToString(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColEstatus").Value)
        NumMovimiento = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovto").Value.ToString()

        Select Case UCase(EstatusMov)
            Case "CANCELADO"
                If TraerDatosMov(NumMovimiento) Then
                    DesActivaControles()
                    SStab.SelectedTab = TabCaptura
                    ActivaOpciones()
                    DesActivaAcciones()
                    ' cmdSalir is disabled in the delete, cancel and update paths but not in the
                    ' consult path.
                    cmdSalir.Enabled = False
                    Me.Text = My.Application.Info.ProductName & " ( Eliminando Movimiento )"
                Else
                    MsgBox("El Movimiento Seleccionado No Ha Sido Localizado, Refresca Los Datos e Intenta de Nuevo la Funcion", MsgBoxStyle.Critical, "Movimiento no Localizado")
                End If
            Case Else
                MsgBox("El Movimiento No Presenta Un Estatus CANCELADO No Es Posible Eliminarlo", MsgBoxStyle.Critical, "Movimiento Cancelado")
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Starts a cancellation of any record that is not already CANCELADO, including records already
    ''' marked ACTUALIZAD.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        AccionDevoluciones = Accion.Cancelar
        EstatusMov = Convert.ToString(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColEstatus").Value)
        NumMovimiento = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovto").Value.ToString()

        ' Here the status is trimmed before comparison, while the other handlers compare it
        ' untrimmed.
        If Trim(UCase(EstatusMov)) = "CANCELADO" Then
            MsgBox("El Movimiento Ya Ha Sido Cancelado", MsgBoxStyle.Critical, "Movimiento Cancelado")
            Exit Sub
        End If

        If TraerDatosMov(NumMovimiento) Then
            DesActivaControles()
            SStab.SelectedTab = TabCaptura
            ActivaOpciones()
            DesActivaAcciones()
            cmdSalir.Enabled = False
            Me.Text = My.Application.Info.ProductName & " (Cancelando Movimiento)"
        Else
            MsgBox("El Movimiento Seleccionado No Ha Sido Localizado, Refresca Los Datos e Intenta de Nuevo la Funcion", MsgBoxStyle.Critical, "Movimiento no Localizado")
        End If
    End Sub

    ''' <summary>
    ''' Starts the update flow, recorded as Accion.Desbloquear.
    ''' </summary>
    Private Sub cmdActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdActualizar.Click
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        AccionDevoluciones = Accion.Desbloquear
        EstatusMov = Convert.ToString(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColEstatus").Value)
        NumMovimiento = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovto").Value.ToString()
        ' ACTUALIZAD matches the value that ActualizaMovimiento writes, so records already marked
        ' that way are refused.
        Select Case UCase(EstatusMov)
            Case "ACTUALIZAD"
                MsgBox("El Movimiento ya Esta Actualizado", MsgBoxStyle.Critical, "Movimiento Actualizado")
                Exit Sub
            Case "CANCELADO"
                MsgBox("El Movimiento Esta Cancelado No es Posible Actualizarlo", MsgBoxStyle.Critical, "Movimiento Cancelado")
                Exit Sub
            Case Else
                If TraerDatosMov(NumMovimiento) Then
                    DesActivaControles()
                    SStab.SelectedTab = TabCaptura
                    ActivaOpciones()
                    DesActivaAcciones()
                    cmdSalir.Enabled = False
                    Me.Text = My.Application.Info.ProductName & " (Actualizar Movimiento)"
                Else
                    MsgBox("El Movimiento Seleccionado No Ha Sido Localizado, Refresca Los Datos e Intenta de Nuevo la Funcion", MsgBoxStyle.Critical, "Movimiento no Localizado")
                End If
        End Select
    End Sub

    ''' <summary>
    ''' After a Yes, the Crystal report is built only when GeneraReporteIVA returns True. It is
    ''' shown in a non-modal FrmReporte window.
    ''' </summary>
    Private Sub BtnReporteResumen_Click(sender As Object, e As EventArgs) Handles BtnReporteResumen.Click
        Dim Resp As MsgBoxResult = MsgBox("Deseas Generar El Reporte IVA de la Empresa: " & Trim(Glb_Id_Empresa), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Generar Reporte de Devoluciones de IVA")
        If Resp = MsgBoxResult.Yes Then
            If GeneraReporteIVA() Then
                Dim Frm As New FrmReporte
                NombreReporteCrystal = "rptDevolucionesIVA2.rpt"

                ' The report file path is composed as the reports root, then the application title
                ' folder, then the report file name.
                Reporte.Load(GlbRutaAccesoReportes & "\" & My.Application.Info.Title & "\" & NombreReporteCrystal)
                ' The text is wrapped in single quotes so that the formula field evaluates as a
                ' string literal.
                Reporte.DataDefinition.FormulaFields("Filtro").Text = "'" & "Reporte de : " & Trim(Glb_Id_Empresa) & " Del " & Format(dpFechaIni.Value, "dd/MM/yyy") & " Al " & Format(dpFechaFin.Value, "dd/MM/yyyy") & ", Estatus = " & Trim(CboEstatusConsulta.Text) & "'"
                ' Single quotes in the company name are doubled so they do not end the formula's
                ' string literal early.
                Reporte.DataDefinition.FormulaFields("Empresa").Text = "'" & Replace(Conexiones.TraerNombreEmpresa(Glb_Id_Empresa), "'", "''") & "'"
                Reporte.SetDataSource(DtCuentas)
                Frm.Text = "Reporte De Devoluciones de IVA"
                Frm.Visor.ReportSource = Reporte
                Frm.WindowState = FormWindowState.Maximized
                Frm.Show()
            End If
        End If
        ' This runs whatever the answer to the prompt was. For the INCLUYENTE profile it
        ' re-evaluates the state of the modify, consult and delete buttons.
        If Trim(UCase(Glb_TipoPerfil)) = "INCLUYENTE" Then
            VOficina.EvaluarAcciones(Me.Name, Nothing, cmdModificar, cmdConsultar, cmdEliminar)
        End If
    End Sub

End Class
