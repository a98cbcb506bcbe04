''' <summary>
''' Maintains, per company, branch, module and fiscal year, a record of twelve month statuses, and
''' lets the user browse it, add it, delete it and flip single months between CERRADO and ABIERTO.
''' On the consult tab, EstableceSql builds a filtered SELECT and its parameters on a command that
''' RellenaGrid runs to fill and color the grid. Adding goes from cmdNuevo to the capture tab and
''' then to CmdAceptar; deleting and month toggling read the key of the current grid row into the
''' form fields and pass it to the CONTA_SP_ helper functions. Every change first shows
''' frmSupervisor, which must leave the global Supervisor at "SI", and the global
''' AccionSeriesContables tells CmdAceptar and CmdCancela which action is in progress. Each
''' successful change ends with a RellenaGrid reload.
''' </summary>
Public Class FrmCierreProcesos

    ''' <summary>
    ''' Key of the row being deleted or toggled; these fields are filled from the grid's current row
    ''' immediately before the matching helper call, so their values only hold for that one
    ''' operation.
    ''' </summary>
    Dim sModulo As String
    Dim sEmpresa As String
    Dim sSucursal As String
    Dim iEjercicio As Integer
    Dim iMes As Integer

    Private Sub FrmCierreProcesos_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Errors while resizing are ignored so the handler never interrupts the form; e.g. a
        ' 600-high form with an 80-high FrameOpciones gives a 480-high tab, and a 60-high
        ' FrameConsultas then gives a 380-high grid.
        On Error Resume Next

        SSTab.Height = Me.Height - FrameOpciones.Height - 40
        Grid.Height = SSTab.Height - FrameConsultas.Height - 40
    End Sub
    Private Sub FormateaGrid()
        ' A missing column name such as ColFum jumps straight to the message box, so the remaining
        ' formatting lines are skipped.
        On Error GoTo L0
        Grid.Columns("ColFum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColModulo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColEjercicio").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25!, FontStyle.Regular)
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( FormateaGrid )")
    End Sub
    Private Sub ActivaControles()
        ' Capture mode enables the module combo; DesActivaControles locks it again when returning
        ' to the consult tab.
        CboModulo.Enabled = True
    End Sub
    Private Sub DesActivaControles()
        CboModulo.Enabled = False
    End Sub
    Private Sub ActivaAcciones()
        ' The button groups work in pairs: browsing enables new/delete (Acciones) and disables
        ' accept/cancel (Opciones), while capturing does the reverse, and each action handler
        ' switches both.
        cmdNuevo.Enabled = True
        CmdEliminar.Enabled = True
    End Sub
    Private Sub ActivaOpciones()
        CmdAceptar.Enabled = True
        CmdCancela.Enabled = True
    End Sub
    Private Sub DesActivaAcciones()
        cmdNuevo.Enabled = False
        CmdEliminar.Enabled = False
    End Sub
    Private Sub DesActivaOpciones()
        CmdAceptar.Enabled = False
        CmdCancela.Enabled = False
    End Sub
    Private Sub Reset()

        ' The branch combo is only set when it has items; the module combo is set unconditionally.
        If CboSucursal.Items.Count > 0 Then
            CboSucursal.SelectedValue = "0"
        End If

        CboModulo.SelectedValue = "0"

    End Sub
    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click
        ' The permission key is written into the dialog before ShowDialog; the dialog reports
        ' success only through the global Supervisor.
        frmSupervisor.txtPermisoAutorizacion.Text = "INSERTA_CIERRE_PROCESOS"
        frmSupervisor.ShowDialog()
        If Trim(Supervisor) <> "SI" Then
            MsgBox("No tienes permiso de realizar esta operacion 'INSERTA_CIERRE_PROCESOS'", MsgBoxStyle.Critical, "Permiso de Operacion 'INSERTA_CIERRE_PROCESOS' Denegado")
            Exit Sub
        Else
            ' Supervisor is put back to "NO" right after a grant, so every later operation has to
            ' be authorized again.
            Supervisor = "NO"
        End If
        ' Value 1 marks an insert; CmdAceptar only acts on this case, and CmdCancela treats it as
        ' a plain cancel.
        AccionSeriesContables = 1
        DesActivaAcciones()
        ActivaOpciones()
        ActivaControles()

        Reset()
        SSTab.SelectedTab = TabCaptura
        Me.Text = " ( Nuevo Registro de Cierre de Procesos) "
        CboModulo.Focus()
    End Sub
    Private Sub frmAbcSeries_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The consult combos and the capture combos are filled by the same helpers, with different
        ' flag arguments for each pair.
        VOficina.btnMostrar(CmdRefrescar)


        FormateaGrid()

        pubRellenarCboModulo(CboModuloConsulta, True)
        pubRellenarCboModulo(CboModulo, False)
        pubRellenarCboSucursales(CboSucursalConsulta, True, Glb_TipoSucursales_Contabilidad)
        pubRellenarCboSucursales(CboSucursal, True, Glb_TipoSucursales_Contabilidad)

        If CboSucursalConsulta.Items.Count >= 1 Then
            CboSucursalConsulta.SelectedValue = "0"
        End If

        ' A blank year makes EstableceSql leave out the year filter, so the first refresh returns
        ' every year.
        CboEjercicioConsulta.Text = ""

        ' Button permissions from EvaluarAcciones are applied only for the INCLUYENTE profile;
        ' other profiles keep the designer state.
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then
            VOficina.EvaluarAcciones(Me.Name, cmdNuevo, Nothing, Nothing, CmdEliminar)
        End If

    End Sub

    Private Sub cmdEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEliminar.Click

        ' RellenaGrid always appends a blank trailing row, so this count check passes even when
        ' the query found nothing; the numeric year check below is what rejects that blank row.
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        ' The action code is set before the permission check, so it stays at 4 even when the
        ' operation is denied.
        AccionSeriesContables = 4

        frmSupervisor.txtPermisoAutorizacion.Text = "ELIMINA_CIERRE_PROCESOS"
        frmSupervisor.ShowDialog()
        If Trim(Supervisor) <> "SI" Then
            MsgBox("No tienes permiso de realizar esta operacion 'ELIMINA_CIERRE_PROCESOS'", MsgBoxStyle.Critical, "Permiso de Operacion 'ELIMINA_CIERRE_PROCESOS' Denegado")
            Exit Sub
        Else
            Supervisor = "NO"
        End If

        sEmpresa = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColEmpresa").Value.ToString
        sSucursal = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSucursal").Value.ToString
        ' A blank ColEjercicio, as in the yellow trailing row, is not numeric, so the handler
        ' exits here before CInt could fail.
        If Not IsNumeric(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColEjercicio").Value) Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        iEjercicio = CInt(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColEjercicio").Value.ToString)
        sModulo = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColModulo").Value.ToString

        ' The prompt shows branch, module, year and the iMes field, joined by hyphens.
        If MsgBox("Deseas Dar de Baja el Registro de Control de Cierre de Procesos :" & Trim(sSucursal) & "-" & Trim(sModulo) & "-" & iEjercicio & "-" & iMes & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = MsgBoxResult.Yes Then
            ' On failure the handler exits before the reload, leaving the grid and buttons as they
            ' were.
            If CONTA_SP_ELIMINAR_CIERREPROCESOS(sEmpresa, sSucursal, iEjercicio, sModulo) = False Then
                Me.Cursor = Cursors.Default
                MsgBox("Error al intentar modificar el registro , revice la informacion.", MsgBoxStyle.Critical, "Cierre de Procesos.")
                Exit Sub
            End If

            Reset()
            SSTab.SelectedTab = TabConsulta
            ActivaAcciones()
            DesActivaOpciones()
        End If

        ' The grid is reloaded whether or not the user confirmed the deletion.
        RellenaGrid()

    End Sub

    Private Function EstableceSql(ByVal cmb As SqlClient.SqlCommand) As String
        Dim sSqlTemp As String = ""
        sSqlTemp = sSqlTemp + " Select sistema,id_empresa ,id_sucursal,Ejercicio,    "
        sSqlTemp = sSqlTemp + " Mes_1 as Enero,Mes_2 as Febrero,Mes_3 as Marzo,Mes_4 as Abril,Mes_5 as Mayo,Mes_6 as Junio,Mes_7 as Julio, "
        sSqlTemp = sSqlTemp + " Mes_8 as Agosto,Mes_9 as Septiembre,Mes_10 as Octubre,Mes_11 as Noviembre,Mes_12 as Diciembre, "
        sSqlTemp = sSqlTemp + " id_usuario, fum"
        sSqlTemp = sSqlTemp + " From CIERRE_PROCESOS"
        sSqlTemp = sSqlTemp + " Where Id_empresa = @Id_Empresa and x=1 and estatus='ACTIVO' "
        ' The company comes from the main MDI form's combo text, not from Glb_Id_Empresa, which
        ' the insert uses.
        cmb.Parameters.AddWithValue("@Id_Empresa", Trim(MdiPrincipal.CboEmpresas.Text))

        If Trim(CboSucursalConsulta.Text) <> "" And Trim(CboSucursalConsulta.Text) <> "TODOS" And Trim(CboSucursalConsulta.Text) <> "TODAS" Then
            sSqlTemp = sSqlTemp + " And id_sucursal = @Id_Sucursal"
            cmb.Parameters.AddWithValue("@Id_Sucursal", Trim(CboSucursalConsulta.Text))
        End If

        If Len(CboEjercicioConsulta.Text.Trim) > 0 Then
            sSqlTemp = sSqlTemp + " And Ejercicio = @Ejercicio"
            cmb.Parameters.AddWithValue("@Ejercicio", Trim(CboEjercicioConsulta.Text))
        End If

        If CboModuloConsulta.Text.Trim <> "TODOS" And CboModuloConsulta.Text.Trim <> "TODAS" Then
            sSqlTemp = sSqlTemp + " And Sistema = @Sistema"
            cmb.Parameters.AddWithValue("@Sistema", CboModuloConsulta.Text.Trim)
        End If

        ' Rows come back sorted by module and then by year, and this is the order they are shown
        ' in the grid.
        sSqlTemp = sSqlTemp + " " + "ORDER BY SISTEMA,Ejercicio "
        Return sSqlTemp

    End Function
    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRefrescar.Click
        RellenaGrid()
    End Sub
    Private Sub RellenaGrid()
        ' Any failure below jumps to L0, which restores the cursor and the bar and closes the
        ' reader if it was opened.
        On Error GoTo L0

        Dim dtrAbc_Series As SqlClient.SqlDataReader

        Dim cmb As New SqlClient.SqlCommand
        Dim sSql As String


        sSql = EstableceSql(cmb)


        cmb.CommandText = sSql
        ' The query runs on the shared global connection; the reader is closed on both the normal
        ' and the error path, leaving the connection free for the next command.
        cmb.Connection = Glb_cnnServer
        dtrAbc_Series = cmb.ExecuteReader()

        Me.Cursor = Cursors.WaitCursor

        ' The previous rows are cleared before the new read, so the grid only ever holds the
        ' latest result plus the trailing blank row.
        Grid.Rows.Clear()

        Dim iRegistros As Integer = 0


        Barra.Value = 0

        If dtrAbc_Series.HasRows Then
            Do Until dtrAbc_Series.Read = False

                ' Values are passed in grid column order: company, branch, module, year, the
                ' twelve months, last-modified timestamp and user; this order has to match the
                ' designer columns.
                Grid.Rows.Add(dtrAbc_Series("id_Empresa"), Trim(dtrAbc_Series("id_Sucursal")), Trim(dtrAbc_Series("SIstema")), dtrAbc_Series("Ejercicio"), dtrAbc_Series("Enero"), dtrAbc_Series("Febrero"), dtrAbc_Series("Marzo"), dtrAbc_Series("Abril"), dtrAbc_Series("Mayo"), dtrAbc_Series("Junio"), dtrAbc_Series("Julio"), dtrAbc_Series("Agosto"), dtrAbc_Series("Septiembre"), dtrAbc_Series("Octubre"), dtrAbc_Series("Noviembre"), dtrAbc_Series("Diciembre"), Format(dtrAbc_Series("Fum"), "dd/MM/yyyy HH:mm:ss"), Trim(dtrAbc_Series("id_Usuario")))

                ' Each month cell is colored by its trimmed text: exactly "CERRADO" gives maroon
                ' on white, and anything else, including blank, gives yellow with blue text.
                If Trim(dtrAbc_Series("Enero")) = "CERRADO" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colEnero").Style.BackColor = Color.Maroon
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colEnero").Style.ForeColor = Color.White
                Else
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colEnero").Style.BackColor = Color.Yellow
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colEnero").Style.ForeColor = Color.Blue
                End If
                If Trim(dtrAbc_Series("Febrero")) = "CERRADO" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colFebrero").Style.BackColor = Color.Maroon
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colFebrero").Style.ForeColor = Color.White
                Else
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colFebrero").Style.BackColor = Color.Yellow
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colFebrero").Style.ForeColor = Color.Blue
                End If
                If Trim(dtrAbc_Series("Marzo")) = "CERRADO" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colMarzo").Style.BackColor = Color.Maroon
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colMarzo").Style.ForeColor = Color.White
                Else
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colMarzo").Style.BackColor = Color.Yellow
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colMarzo").Style.ForeColor = Color.Blue
                End If
                If Trim(dtrAbc_Series("Abril")) = "CERRADO" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colAbril").Style.BackColor = Color.Maroon
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colAbril").Style.ForeColor = Color.White
                Else
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colAbril").Style.BackColor = Color.Yellow
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colAbril").Style.ForeColor = Color.Blue
                End If
                If Trim(dtrAbc_Series("Mayo")) = "CERRADO" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colMayo").Style.BackColor = Color.Maroon
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colMayo").Style.ForeColor = Color.White
                Else
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colMayo").Style.BackColor = Color.Yellow
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colMayo").Style.ForeColor = Color.Blue
                End If
                If Trim(dtrAbc_Series("Junio")) = "CERRADO" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colJunio").Style.BackColor = Color.Maroon
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colJunio").Style.ForeColor = Color.White
                Else
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colJunio").Style.BackColor = Color.Yellow
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colJunio").Style.ForeColor = Color.Blue
                End If
                If Trim(dtrAbc_Series("Julio")) = "CERRADO" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colJulio").Style.BackColor = Color.Maroon
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colJulio").Style.ForeColor = Color.White
                Else
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colJulio").Style.BackColor = Color.Yellow
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colJulio").Style.ForeColor = Color.Blue
                End If
                If Trim(dtrAbc_Series("Agosto")) = "CERRADO" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colAgosto").Style.BackColor = Color.Maroon
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colAgosto").Style.ForeColor = Color.White
                Else
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colAgosto").Style.BackColor = Color.Yellow
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colAgosto").Style.ForeColor = Color.Blue
                End If
                If Trim(dtrAbc_Series("Septiembre")) = "CERRADO" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colSeptiembre").Style.BackColor = Color.Maroon
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colSeptiembre").Style.ForeColor = Color.White
                Else
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colSeptiembre").Style.BackColor = Color.Yellow
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colSeptiembre").Style.ForeColor = Color.Blue
                End If
                If Trim(dtrAbc_Series("Octubre")) = "CERRADO" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colOctubre").Style.BackColor = Color.Maroon
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colOctubre").Style.ForeColor = Color.White
                Else
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colOctubre").Style.BackColor = Color.Yellow
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colOctubre").Style.ForeColor = Color.Blue
                End If
                If Trim(dtrAbc_Series("Noviembre")) = "CERRADO" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colNoviembre").Style.BackColor = Color.Maroon
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colNoviembre").Style.ForeColor = Color.White
                Else
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colNoviembre").Style.BackColor = Color.Yellow
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colNoviembre").Style.ForeColor = Color.Blue
                End If
                If Trim(dtrAbc_Series("Diciembre")) = "CERRADO" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colDiciembre").Style.BackColor = Color.Maroon
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colDiciembre").Style.ForeColor = Color.White
                Else
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colDiciembre").Style.BackColor = Color.Yellow
                    Grid.Rows(Grid.Rows.Count - 1).Cells("colDiciembre").Style.ForeColor = Color.Blue
                End If

                ' Maximum is kept one above the count so Value never exceeds it; after three rows
                ' Maximum is 4 and Value is 3, and the line after the loop fills the bar.
                iRegistros = iRegistros + 1
                Barra.Maximum = iRegistros + 1
                Barra.Value = iRegistros
            Loop
        End If

        Barra.Value = Barra.Maximum
        ' The title shows how many rows were loaded; the trailing blank row is not counted.
        Me.Text = My.Application.Info.ProductName & " ( " & iRegistros & " Series de Polizas Encontradas)"
        Me.Cursor = Cursors.Default

        ' A blank yellow row is appended after every load, even an empty one, so the delete and
        ' double-click handlers must cope with a row whose key cells are empty.
        Grid.Rows.Add("", "", "", "", "", "", "", "")
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow
        dtrAbc_Series.Close()
        dtrAbc_Series = Nothing

Exit Sub
L0:
        ' The error path shows the bar as full and restores the cursor, so the form never stays in
        ' the wait state after a failure.
        Barra.Value = Barra.Maximum
        Me.Cursor = Cursors.Default
        If dtrAbc_Series IsNot Nothing Then dtrAbc_Series.Close()
        dtrAbc_Series = Nothing
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGrid )")
    End Sub

    ''' <summary>
    ''' Looks up rows by company, branch, module, year and month and copies branch, module and year
    ''' into the capture combos; it returns True when at least one row was read, and if several
    ''' match, the last one read sets the combos.
    ''' </summary>
    Public Function TraerDatosSerie(ByVal Empresa As String, ByVal Sucursal As String, ByVal Serie As String, ByVal Modulo As String, ByVal iEjercicio As Integer, ByVal iMes As Integer) As Boolean


        On Error GoTo L0

        Dim dtrAbc_Series As SqlClient.SqlDataReader
        Dim cmb As New SqlClient.SqlCommand

        Dim sSql As String

        sSql = ""
        sSql = sSql + " Select id_empresa,    "
        sSql = sSql + " id_sucursal,          "
        sSql = sSql + " sistema ,             "
        sSql = sSql + " Ejercicio ,           "
        sSql = sSql + " Serie ,               "
        sSql = sSql + " Nombre ,              "
        sSql = sSql + " Automatica,           "
        sSql = sSql + " Externa,              "
        sSql = sSql + " Folio,                "
        sSql = sSql + " FechaInicio ,         "
        sSql = sSql + " FechaFin,             "
        sSql = sSql + " Estatus,              "
        sSql = sSql + " coalesce(FolioIni,0) as FolioIni ,         "
        sSql = sSql + " coalesce(FolioFin ,0) as FolioFin ,         "
        sSql = sSql + " Fum,                  "
        sSql = sSql + " id_Usuario            "
        sSql = sSql + " From CIERRE_PROCESOS           "
        sSql = sSql + " Where id_Empresa  = @id_Empresa  "
        sSql = sSql + " And id_Sucursal = @id_Sucursal "
        sSql = sSql + " And Sistema = @Sistema "
        ' Year and month are integers, so they are added to the text directly, while the string
        ' keys go in as parameters.
        sSql = sSql + " And Ejercicio = " & iEjercicio
        sSql = sSql + " And Mes = " & iMes

        cmb = New SqlClient.SqlCommand(sSql, Glb_cnnServer)
        cmb.Parameters.AddWithValue("@id_Empresa", Trim(Empresa))
        cmb.Parameters.AddWithValue("@id_Sucursal", Trim(Sucursal))
        cmb.Parameters.AddWithValue("@Sistema", Trim(Modulo))
        dtrAbc_Series = cmb.ExecuteReader()

        ' The result starts as False, so an empty reader leaves the function returning False
        ' without touching the combos.
        TraerDatosSerie = False
        Dim iRegistros As Integer = 0

        If dtrAbc_Series.HasRows Then
            Do Until dtrAbc_Series.Read = False
                iRegistros = iRegistros + 1

                CboSucursal.Text = Trim(dtrAbc_Series("id_Sucursal"))
                CboModulo.Text = Trim(dtrAbc_Series("sistema"))
                CboEjercicio.Text = Trim(dtrAbc_Series("Ejercicio"))

            Loop
            TraerDatosSerie = True
        End If

        dtrAbc_Series.Close()
        dtrAbc_Series = Nothing

        Exit Function
L0:
        ' On error, the reader is closed when it exists and the function returns False after
        ' showing the message.
        If dtrAbc_Series IsNot Nothing Then dtrAbc_Series.Close()
        dtrAbc_Series = Nothing
        TraerDatosSerie = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( TraerDatosSerie )")
    End Function
    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click

        ' An empty branch becomes "TODAS" before validation, so the insert receives that text
        ' instead of a blank.
        If Len(Trim(CboSucursal.Text)) <= 0 Then
            CboSucursal.Text = "TODAS"
        End If
        If Len(Trim(CboModulo.Text.Trim)) <= 0 Then
            MsgBox("El Modulo es Obligatorio , Verifica la informcacion", MsgBoxStyle.Critical, "Modulo No Valido")
            Exit Sub
        End If
        ' The year must be present and numeric, because the insert call converts it with CInt.
        If Len(Trim(CboEjercicio.Text.Trim)) <= 0 Or Not IsNumeric(CboEjercicio.Text) Then
            MsgBox("Debe seleccionar un Ejericio , Verifica la informcacion", MsgBoxStyle.Critical, "Ejercicio No Valido")
            Exit Sub
        End If

        ' Only action 1 (insert) is handled here; for any other action, accepting just restores
        ' the title.
        Select Case AccionSeriesContables
            Case 1 'AGREGANDO
                ' The branch, year and module come from the capture combos, while the company is
                ' Glb_Id_Empresa; if the insert returns False, the form stays in capture mode and
                ' shows nothing here.
                If CONTA_SP_INSERTAR_CIERREPROCESOS(Trim(Glb_Id_Empresa), Trim(CboSucursal.Text), CInt(CboEjercicio.Text), Trim(CboModulo.Text)) = True Then
                    MsgBox("El Registro de Control de Cierre de Procesos se Registro Correctamente", MsgBoxStyle.Information, "Cierre de Procesps Registrado")

                    Reset()
                    SSTab.SelectedTab = TabConsulta
                    ActivaAcciones()
                    DesActivaOpciones()
                    RellenaGrid()
                End If

        End Select

        Me.Text = My.Application.Info.ProductName


    End Sub
    Private Sub CmdCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancela.Click
        Select Case AccionSeriesContables
            ' Codes 1, 2 and 4 to 7 only announce the cancellation and return to browsing; code 3
            ' skips the message and also reloads the grid.
            Case 1, 2, 4, 5, 6, 7

                MsgBox("Accion Cancelada", MsgBoxStyle.Exclamation, "Cancelar")

                Reset()
                SSTab.SelectedTab = TabConsulta
                ActivaAcciones()
                DesActivaOpciones()
                DesActivaControles()
            Case 3

                Reset()
                SSTab.SelectedTab = TabConsulta
                ActivaAcciones()
                DesActivaOpciones()
                DesActivaControles()
                RellenaGrid()
        End Select

        ' Whatever the action code, cancelling always ends on the consult tab with the plain
        ' product title.
        SSTab.SelectedTab = TabConsulta
        Me.Text = My.Application.Info.ProductName

    End Sub
    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

    Private Sub BtnExporta_a_Excel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExporta_a_Excel.Click
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exportar a Excel") = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            ' Exports the grid exactly as shown, including the trailing blank row; the wait cursor
            ' covers the export call.
            Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If


    End Sub

    ''' <summary>
    ''' Double-clicking a cell flips that month: "CERRADO" becomes "ABIERTO", and any other value,
    ''' blank included, becomes "CERRADO". Permission is requested before the row is checked.
    ''' </summary>
    Private Sub Grid_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentDoubleClick

        frmSupervisor.txtPermisoAutorizacion.Text = "MODIFICA_CIERRE_PROCESOS"
        frmSupervisor.ShowDialog()
        If Trim(Supervisor) <> "SI" Then
            MsgBox("No tienes permiso de realizar esta operacion 'MODIFICA_CIERRE_PROCESOS'", MsgBoxStyle.Critical, "Permiso de Operacion 'MODIFICA_CIERRE_PROCESOS' Denegado")
            Exit Sub
        Else
            Supervisor = "NO"
        End If

        Dim iCol As Integer = e.ColumnIndex
        ' The column header text is what gets sent to the modify helper as the column to change,
        ' so headers must match the names the helper expects.
        Dim sColumna As String = Grid.Columns(iCol).HeaderText
        Dim sEstatus As String

        If Grid.Rows.Count <= 0 Then
            Exit Sub
        End If

        sEmpresa = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColEmpresa").Value)
        sSucursal = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSucursal").Value)
        ' Val turns a blank year cell into 0 rather than raising an error.
        iEjercicio = Val(Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColEjercicio").Value))
        sModulo = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColModulo").Value)

        Dim sEstatusMeses As String

        ' The current status is read from the clicked column of the current row; the result is the
        ' opposite status, e.g. "ABIERTO" gives "CERRADO".
        sEstatusMeses = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(iCol).Value)

        If sEstatusMeses = "CERRADO" Then
            sEstatus = "ABIERTO"
        Else
            sEstatus = "CERRADO"
        End If


        ' Double-clicking the blank trailing row stops here, because its company cell is empty.
        If Len(Trim(sEmpresa)) <= 0 Then
            MsgBox("El registro seleccionado no tiene Empresa Especificado", MsgBoxStyle.Exclamation, "Datos incompletos")
            Exit Sub
        End If
        If Len(Trim(sSucursal)) <= 0 Then
            MsgBox("El registro seleccionado no tiene Sucursal Especificado", MsgBoxStyle.Exclamation, "Datos incompletos")
            Exit Sub
        End If
        If Len(Trim(iEjercicio)) <= 0 Then
            MsgBox("El registro seleccionado no tiene Ejercicio Especificado", MsgBoxStyle.Exclamation, "Datos incompletos")
            Exit Sub
        End If
        If Len(Trim(sModulo)) <= 0 Then
            MsgBox("El registro seleccionado no tiene Modulo Especificado", MsgBoxStyle.Exclamation, "Datos incompletos")
            Exit Sub
        End If

        ' The change is only sent after the user confirms; a failed call exits without reloading,
        ' and a successful one reloads so the new color shows.
        If MsgBox("Deseas cambiar el estatus de " & sEstatusMeses & " a  " & sEstatus, MsgBoxStyle.YesNo, "Estatus Cierre Procesos") = vbYes Then
            If CONTA_SP_MODIFICA_CIERREPROCESOS(sEmpresa, sSucursal, iEjercicio, sModulo, sColumna, sEstatus) = False Then
                Me.Cursor = Cursors.Default
                MsgBox("Error al intentar modificar el registro , revice la informacion.", MsgBoxStyle.Critical, "Cierre de Procesos.")
                Exit Sub
            End If
            RellenaGrid()
        End If

    End Sub

End Class
