''' <summary>
''' Maintains the company's Series records through a grid filtered by branch, status and text, a
''' capture tab to add, modify, view or delete one record, and a batch edit of validity dates for
''' ticked rows. Action buttons set the shared AccionSeriesContables code (1 new, 2 modify, 3 view,
''' 4 delete) and load the chosen row through TraerDatosSerie. CmdAceptar then validates and
''' dispatches to the insert, update or delete, while CmdCancela returns to the list. While a
''' capture is open only Aceptar and Cancela are enabled. dtSeries, built once at load, backs the
''' grid, and its Select ticks feed dtUpdateVigencia.
''' </summary>
Public Class frmAbcSeries
    ''' <summary>
    ''' Serie and Sucursal keep the series and branch of the grid row taken by Modificar, Consultar
    ''' or Eliminar. The delete in CmdAceptar reads the branch from Sucursal rather than from the
    ''' branch combo.
    ''' </summary>
    Dim Serie As String
    Dim Sucursal As String
    ''' <summary>
    ''' Grid data source whose columns come from CrearDtSeries. RellenaGrid replaces its rows on
    ''' each refresh, and its Select column carries the per-row tick used by the validity edit.
    ''' </summary>
    Dim dtSeries As New DataTable("dtSeries")
    ''' <summary>
    ''' Batch of key-plus-dates rows handed to CONTA_SP_EDITA_VIGENCIA_SERIES, rebuilt from the
    ''' ticked rows on each cmdEditarVigencia click.
    ''' </summary>
    Dim dtUpdateVigencia As New DataTable("dtUpdateVigencia")
    ''' <summary>
    ''' Scratch row shared by RellenaGrid and cmdEditarVigencia, meaningful only between NewRow and
    ''' Rows.Add inside one of those loops.
    ''' </summary>
    Dim RowTemDetalle As DataRow


    Private Sub frmAbcCuentasContables_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' Keeps the tab and the grid filling the form as it resizes, and Resume Next lets the grid
        ' line still run if the tab line fails. Example: a form height of 600 with FrameOpciones
        ' at 80 gives SSTab 480, and with FrameConsultas at 100 the grid gets 340.
        On Error Resume Next
        SSTab.Height = Me.Height - FrameOpciones.Height - 40
        Grid.Height = SSTab.Height - FrameConsultas.Height - 40
    End Sub

    Private Sub FormateaGrid()
        ' Relies on grid columns named in the designer. An unknown name jumps to L0, so the later
        ' alignments and the font are skipped and the message names this routine.
        On Error GoTo L0
        Grid.Columns("ColFum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFolio").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColExterna").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColAutomatica").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFechaFin").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFechaini").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
        Exit Sub
L0:
        MsgBox(Err.Description, vbCritical, "Error ( FormateaGrid )")
    End Sub

    Private Sub ActivaControles()
        ' Opens the capture fields for new and modify. cmdModificar disables txtSerie right after,
        ' so the text used in the update's Where clause stays the loaded series.
        txtNombre.Enabled = True
        chkRel_Comprobante.Enabled = True
        CmbEstatus.Enabled = True
        CmbSucursal.Enabled = True
        txtSerie.Enabled = True
        chkFolioSerie.Enabled = True
        chkSerieApEx.Enabled = True
        DpFechaIni.Enabled = True
        DpFechaFin.Enabled = True
        TxtFolio.Enabled = True
    End Sub

    Private Sub DesActivaControles()
        ' Used for view, delete and cancel, so a loaded record can be seen but not edited.
        txtNombre.Enabled = False
        chkRel_Comprobante.Enabled = False
        CmbEstatus.Enabled = False
        CmbSucursal.Enabled = False
        txtSerie.Enabled = False
        chkFolioSerie.Enabled = False
        chkSerieApEx.Enabled = False
        DpFechaIni.Enabled = False
        DpFechaFin.Enabled = False
        TxtFolio.Enabled = False
    End Sub

    Private Sub ActivaAcciones()
        ' The action buttons and the Aceptar/Cancela pair are toggled as opposites, so
        ' AccionSeriesContables cannot be changed by another action while a capture is open.
        cmdNuevo.Enabled = True
        CmdModificar.Enabled = True
        CmdConsultar.Enabled = True
        CmdEliminar.Enabled = True
    End Sub

    Private Sub ActivaOpciones()
        CmdAceptar.Enabled = True
        CmdCancela.Enabled = True
    End Sub

    Private Sub DesActivaAcciones()
        cmdNuevo.Enabled = False
        CmdModificar.Enabled = False
        CmdConsultar.Enabled = False
        CmdEliminar.Enabled = False
    End Sub

    Private Sub DesActivaOpciones()
        CmdAceptar.Enabled = False
        CmdCancela.Enabled = False
    End Sub

    Private Sub Reset()
        ' Sets the capture tab to new-series defaults: status ACTIVO, both dates today and folio
        ' 0. The date text is converted back to a Date on assignment. txtFolioIni and txtFolioFin
        ' are left alone, and cmdNuevo sets them afterward.
        txtNombre.Text = ""
        chkRel_Comprobante.Checked = False
        txtSerie.Text = ""
        CmbEstatus.Text = "ACTIVO"
        CmbSucursal.Text = ""
        DpFechaIni.Value = Format(Date.Today, "dd/MM/yyyy")
        DpFechaFin.Value = Format(Date.Today, "dd/MM/yyyy")
        chkFolioSerie.Checked = False
        chkSerieApEx.Checked = False
        TxtFolio.Text = "0"
    End Sub

    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click
        ' Code 1 marks a new series, and CmdAceptar and CmdCancela branch on this shared value.
        ' The branch list for the capture combo is filled after Reset has cleared the combo text.
        AccionSeriesContables = 1
        DesActivaAcciones()
        ActivaOpciones()
        ActivaControles()
        Reset()
        pubRellenarCboSucursales(CmbSucursal, False, Glb_TipoSucursales_Contabilidad)
        ' Default folio range for a new series is 1 to 2. Both boxes accept only digits through
        ' their KeyPress handlers.
        txtFolioIni.Text = 1
        txtFolioFin.Text = 2
        SSTab.SelectedTab = TabCaptura
        Me.Text = " ( Nueva Serie Contable ) "
        CmbSucursal.Focus()
    End Sub

    Private Sub frmAbcSeries_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' For an INCLUYENTE profile the four action buttons are passed to EvaluarAcciones with
        ' this form's name. The same call repeats at the end of Load, after the grid and combos
        ' are set up.
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then EvaluarAcciones(Name, cmdNuevo, CmdModificar, CmdConsultar, CmdEliminar)
        ' CrearDtSeries must run exactly once before any RellenaGrid, because a second call would
        ' throw: DataTable column names must be unique.
        CrearDtSeries()
        btnMostrar(CmdRefrescar)
        FormateaGrid()
        pubRellenarCboSucursales(CboSucursalConsulta, True, Glb_TipoSucursales_Contabilidad)
        ' Selects the entry whose value is "0" only when the list has entries, then the first
        ' status option, as the starting filters.
        If CboSucursalConsulta.Items.Count >= 1 Then CboSucursalConsulta.SelectedValue = "0"
        CboEstatusConsulta.SelectedIndex = 0
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then EvaluarAcciones(Name, cmdNuevo, CmdModificar, CmdConsultar, CmdEliminar)
    End Sub

    Private Sub cmdModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdModificar.Click
        ' Fewer than one row means there is nothing to pick. Otherwise the key is read from the
        ' row holding the current cell.
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida") : Exit Sub
        Else
            ' Without the MODIFICAR_SERIES_CTB permission a supervisor dialog is shown, and the
            ' global Supervisor must come back as "SI" to continue.
            If Not ChecaPermisoDeUsuario(Glb_Usuario, "MODIFICAR_SERIES_CTB") Then
                frmSupervisor.txtPermisoAutorizacion.Text = "MODIFICAR_SERIES_CTB"
                frmSupervisor.ShowDialog()
                If Supervisor <> "SI" Then
                    MsgBox("No Tienes Permiso de Realizar Esta Operacion ( MODIFICAR_SERIES_CTB ) ", vbCritical, "Permiso Denegado")
                    Exit Sub
                End If
            End If
                ' Supervisor is set back to "NO" so an approval covers only this one modification
                ' and is not reused by the next check.
                Supervisor = "NO"
                AccionSeriesContables = 2
                Serie = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSerie").Value.ToString
                Sucursal = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSucursal").Value.ToString
                ' The record is loaded into the capture tab first. The tab opens only when a
                ' matching row exists, so a row removed since the last refresh stops here with a
                ' message.
                If TraerDatosSerie(Glb_Id_Empresa, Sucursal, Serie) = True Then
                    ActivaControles()
                    txtSerie.Enabled = False
                    ActivaOpciones()
                    DesActivaAcciones()
                    SSTab.SelectedTab = TabCaptura
                    Me.Text = " ( Modificar Serie de Polizas ) "
                Else
                    MsgBox("La Serie Seleccionada No Se Localizo, Refresca Datos e Intenta de Nuevo", vbCritical, "Serie no Localizada")
                    Exit Sub
                End If
        End If
    End Sub

    Private Sub cmdConsultar_Click(sender As Object, e As EventArgs) Handles CmdConsultar.Click
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida") : Exit Sub
        Else
            ' Code 3 opens the record read-only, and Aceptar then only returns to the list.
            AccionSeriesContables = 3
            Serie = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSerie").Value.ToString
            Sucursal = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSucursal").Value.ToString
            If TraerDatosSerie(Glb_Id_Empresa, Sucursal, Serie) = True Then
                DesActivaControles()
                ActivaOpciones()
                DesActivaAcciones()
                SSTab.SelectedTab = TabCaptura
                Me.Text = " ( Consultando Serie Contable ) "

            Else
                MsgBox("La Serie Contable Seleccionada No Se Localizo, Refresca Los Datos e Intenta de Nuevo", vbCritical, "Serie no Localizada")
                Exit Sub
            End If
        End If
    End Sub

    Private Sub cmdEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEliminar.Click
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida") : Exit Sub
        Else
            ' Code 4 shows the record read-only so the user can check it before CmdAceptar asks
            ' for confirmation. The delete then uses the company, the branch saved in Sucursal and
            ' the series.
            AccionSeriesContables = 4
            Serie = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSerie").Value.ToString
            Sucursal = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSucursal").Value.ToString
            If TraerDatosSerie(Glb_Id_Empresa, Sucursal, Serie) = True Then
                DesActivaControles()
                ActivaOpciones()
                DesActivaAcciones()
                SSTab.SelectedTab = TabCaptura
                Me.Text = " ( Eliminar Serie )"
            Else
                MsgBox("La Serie Seleccionada No Se Localizo, Refresca Los Datos e Intenta de Nuevo", vbCritical, "Serie no Localizada")
                Exit Sub
            End If
        End If
    End Sub

    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles CmdRefrescar.Click

        RellenaGrid()
    End Sub

    ''' <summary>
    ''' Builds both schemas. Select is Boolean, so the 0 and 1 written by RellenaGrid and
    ''' chkSeleccionar are stored as False and True. FechaInicio and FechaFin are DateTime while Fum
    ''' is a string, so Fum keeps the time text shown in the grid.
    ''' </summary>
    Sub CrearDtSeries()
        dtSeries.Columns.Add("Select", GetType(System.Boolean))
        dtSeries.Columns.Add("id_sucursal", GetType(System.String))
        dtSeries.Columns.Add("Serie", GetType(System.String))
        dtSeries.Columns.Add("Nombre", GetType(System.String))
        dtSeries.Columns.Add("Automatica", GetType(System.String))
        dtSeries.Columns.Add("Externa", GetType(System.String))
        dtSeries.Columns.Add("Folio", GetType(System.Double))
        dtSeries.Columns.Add("FechaInicio", GetType(System.DateTime))
        dtSeries.Columns.Add("FechaFin", GetType(System.DateTime))
        dtSeries.Columns.Add("Estatus", GetType(System.String))
        dtSeries.Columns.Add("Fum", GetType(System.String))
        dtSeries.Columns.Add("id_Usuario", GetType(System.String))

        dtUpdateVigencia.Columns.Add("id_empresa", GetType(System.String))
        dtUpdateVigencia.Columns.Add("id_sucursal", GetType(System.String))
        dtUpdateVigencia.Columns.Add("Serie", GetType(System.String))
        dtUpdateVigencia.Columns.Add("FechaInicio", GetType(System.DateTime))
        dtUpdateVigencia.Columns.Add("FechaFin", GetType(System.DateTime))
        dtUpdateVigencia.Columns.Add("id_Usuario", GetType(System.String))

    End Sub

    Private Sub RellenaGrid()
        On Error GoTo L0
        Dim rstSeries As SqlClient.SqlDataReader
        Dim SucursalCon As String
        Dim EstatusCon As String
        Dim NumRegistros As Integer

        ' The bar starts at 0..10 and is resized as rows are read. With no rows it simply ends at
        ' 10 of 10.
        With Barra
            .Minimum = 0
            .Maximum = 10
            .Value = 0
        End With

        Me.Cursor = Cursors.WaitCursor

        If UCase(Trim(CboSucursalConsulta.Text)) = "TODAS" Then
            SucursalCon = "0"
        Else
            SucursalCon = Trim(CboSucursalConsulta.Text)
        End If

        If UCase(Trim(CboEstatusConsulta.Text)) = "TODOS" Or UCase(Trim(CboEstatusConsulta.Text)) = "TODAS" Then
            EstatusCon = "0"
        Else
            EstatusCon = Trim(CboEstatusConsulta.Text)
        End If

        rstSeries = CONTA_SP_MUESTRA_SERIES(SucursalCon, EstatusCon, txtFiltro.Text)

        Me.Cursor = Cursors.WaitCursor
        NumRegistros = 0
        Barra.Value = 0
        ' Old rows are dropped before reading so the table reflects only this query.
        dtSeries.Rows.Clear()

        If rstSeries.HasRows = True Then
            While rstSeries.Read
                RowTemDetalle = dtSeries.NewRow
                RowTemDetalle("Select") = 0
                RowTemDetalle("id_sucursal") = Trim(rstSeries("id_Sucursal"))
                RowTemDetalle("Serie") = Trim(rstSeries("Serie"))
                RowTemDetalle("Nombre") = Trim(rstSeries("Nombre"))
                RowTemDetalle("Automatica") = Trim(rstSeries("Automatica"))
                RowTemDetalle("Externa") = Trim(rstSeries("Externa"))
                RowTemDetalle("Folio") = Trim(rstSeries("Folio"))
                ' The day-only text is converted back when stored in the DateTime column, so the
                ' grid shows dates without time. Fum stays text with seconds.
                RowTemDetalle("FechaInicio") = Format(rstSeries("FechaInicio"), "dd/MM/yyyy")
                RowTemDetalle("FechaFin") = Format(rstSeries("FechaFin"), "dd/MM/yyyy")
                RowTemDetalle("Estatus") = Trim(rstSeries("Estatus"))
                RowTemDetalle("Fum") = Format(rstSeries("Fum"), "dd/MM/yyyy HH:mm:ss")
                RowTemDetalle("id_Usuario") = Trim(rstSeries("id_Usuario"))

                dtSeries.Rows.Add(RowTemDetalle)

                NumRegistros = NumRegistros + 1

                ' Maximum stays one ahead of Value, so Value is always in range. After 3 rows
                ' Maximum is 4 and Value 3, and the bar is filled once the loop ends.
                Barra.Maximum = NumRegistros + 1
                Barra.Value = NumRegistros
            End While
        End If

        Barra.Value = Barra.Maximum
        Me.Text = My.Application.Info.ProductName & " ( " & NumRegistros & " Series de Polizas Encontradas)"
        Me.Cursor = Cursors.Default
        rstSeries.Close()
        rstSeries = Nothing

        ' Binding happens after the reader is closed. The grid's RowsAdded handler then colors
        ' rows as they appear.
        Grid.DataSource = (dtSeries)
        Exit Sub
L0:
        ' rstSeries is still Nothing when the query call itself failed, hence the check before
        ' closing.
        Barra.Value = Barra.Maximum
        Me.Cursor = Cursors.Default
        If rstSeries IsNot Nothing Then rstSeries.Close()
        rstSeries = Nothing
        MsgBox(Err.Description, vbOKOnly, "Error ( RellenaGrid )")
    End Sub

    ''' <summary>
    ''' Loads one series by company, branch and series into the capture controls and returns True
    ''' when at least one row matched; with several matches the last row read wins. Coalesce turns
    ''' missing FolioIni, FolioFin and Rel_Comprobante into 0, so such a record shows the range 0..0
    ''' and an unticked Rel_Comprobante. An error shows a message and returns False, which callers
    ''' then report as not found.
    ''' </summary>
    Function TraerDatosSerie(ByVal Empresa As String, ByVal Sucursal As String, ByVal Serie As String) As Boolean
        On Error GoTo L0
        Dim cmd As SqlClient.SqlCommand
        Dim rstDatos As SqlClient.SqlDataReader
        Dim NumRegistros As Integer
        TraerDatosSerie = False

        Dim Sql As String = ""
        Sql = Sql & " Select    "
        Sql = Sql & " id_sucursal,          "
        Sql = Sql & " Serie ,               "
        Sql = Sql & " Nombre ,              "
        Sql = Sql & " Automatica,           "
        Sql = Sql & " Externa,              "
        Sql = Sql & " Folio,                "
        Sql = Sql & " FechaInicio ,         "
        Sql = Sql & " FechaFin,             "
        Sql = Sql & " Estatus,              "
        Sql = Sql & " coalesce(FolioIni,0) as FolioIni ,         "
        Sql = Sql & " coalesce(FolioFin ,0) as FolioFin ,         "
        Sql = Sql & " coalesce(Rel_Comprobante,0) as Rel_Comprobante,         "
        Sql = Sql & " Fum,                  "
        Sql = Sql & " id_Usuario            "
        Sql = Sql & " From Series           "
        Sql = Sql & " Where Serie     = @Serie    "
        Sql = Sql & " And id_Empresa  = @Empresa  "
        Sql = Sql & " And id_Sucursal = @Sucursal "

        ' ExecuteReader needs Glb_cnnServer to be open already, and nothing in this method opens
        ' it.
        cmd = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        cmd.Parameters.AddWithValue("@Serie", Trim(Serie))
        cmd.Parameters.AddWithValue("@Empresa", Trim(Empresa))
        cmd.Parameters.AddWithValue("@Sucursal", Trim(Sucursal))
        rstDatos = cmd.ExecuteReader()
        TraerDatosSerie = False
        NumRegistros = 0

        If rstDatos.HasRows = True Then
            While rstDatos.Read
                NumRegistros += 1
                txtSerie.Text = Trim(rstDatos("Serie"))
                txtNombre.Text = Trim(rstDatos("Nombre"))
                CmbEstatus.Text = Trim(rstDatos("Estatus"))
                TxtFolio.Text = Trim(rstDatos("Folio"))
                ' Automatica and Externa are stored as text. Only an exact "SI" after trimming
                ' ticks the boxes, the same value InsertaSerie and ModificaSerieContable write for
                ' a ticked box.
                If Trim(rstDatos("Automatica")) = "SI" Then
                    chkFolioSerie.Checked = True
                Else : chkFolioSerie.Checked = False
                End If
                If Trim(rstDatos("Externa")) = "SI" Then
                    chkSerieApEx.Checked = True
                Else : chkSerieApEx.Checked = False
                End If
                ' Matches the 1 or 0 that the insert and update store for this flag.
                If rstDatos("Rel_Comprobante") = 1 Then
                    chkRel_Comprobante.Checked = True
                Else
                    chkRel_Comprobante.Checked = False
                End If
                ' Dates pass through a day-only string, so any stored time of day is dropped in
                ' the pickers.
                DpFechaIni.Value = Format(rstDatos("FechaInicio"), "dd/MM/yyyy")
                DpFechaFin.Value = Format(rstDatos("FechaFin"), "dd/MM/yyyy")
                txtFolioIni.Text = rstDatos("FolioIni")
                txtFolioFin.Text = rstDatos("FolioFin")

            End While
            TraerDatosSerie = True
        End If

        rstDatos.Close()
        rstDatos = Nothing
        Exit Function
L0:
        If rstDatos IsNot Nothing Then rstDatos.Close()
        rstDatos = Nothing
        TraerDatosSerie = False
        MsgBox(Err.Description, vbOKOnly, "Error ( TraerDatosSerie )")
    End Function

    ''' <summary>
    ''' Inserts the capture tab as a new Series row under the current company and user, stamping fum
    ''' with the current time. It returns True once ExecuteNonQuery completes. Any error shows a
    ''' message and returns False, so CmdAceptar leaves the capture tab open.
    ''' </summary>
    Private Function InsertaSerie() As Boolean
        On Error GoTo L0
        Dim cmd As SqlClient.SqlCommand
        Dim Sql As String
        Dim Automatica As String = "NO"
        Dim Externa As String = "NO"

        Sql = ""
        Sql = Sql & " Insert Into   "
        Sql = Sql & " Series        "
        Sql = Sql & " (id_empresa,  "
        Sql = Sql & " id_sucursal,  "
        Sql = Sql & " Serie,        "
        Sql = Sql & " nombre,       "
        Sql = Sql & " Estatus,      "
        Sql = Sql & " automatica,   "
        Sql = Sql & " externa,      "
        Sql = Sql & " folio,        "
        Sql = Sql & " fechainicio,  "
        Sql = Sql & " fechafin,     "
        Sql = Sql & " Folioini,  "
        Sql = Sql & " Foliofin,     "
        Sql = Sql & " Rel_Comprobante,     "
        Sql = Sql & " id_usuario,   "
        Sql = Sql & " fum   )       "
        Sql = Sql & " Values(       "
        Sql = Sql & " @id_empresa,  "
        ' The branch column takes the CmbSucursal choice.
        Sql = Sql & " @id_sucursal, "
        Sql = Sql & " @Serie,    "
        Sql = Sql & " @Nombre,   "
        Sql = Sql & " @Estatus,  "
        ' Checkbox states become the "SI"/"NO" text that TraerDatosSerie reads back.
        If chkFolioSerie.Checked = True Then Automatica = "SI" Else Automatica = "NO"
        If chkSerieApEx.Checked = True Then Externa = "SI" Else Externa = "NO"
        Sql = Sql & " @Automatica,           "
        Sql = Sql & " @Externa,              "
        Sql = Sql & " @Folio,        "
        Sql = Sql & " @FechaInicio,"
        Sql = Sql & " @FechaFin,"
        Sql = Sql & " @FolioIni,"
        Sql = Sql & " @FolioFin,"
        Sql = Sql & " @Rel_Comprobante,"
        Sql = Sql & " @id_usuario,"
        Sql = Sql & " @fum)"
        cmd = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        cmd.Parameters.AddWithValue("@id_empresa", Trim(Glb_Id_Empresa))
        cmd.Parameters.AddWithValue("@id_sucursal", Trim(CmbSucursal.Text))
        cmd.Parameters.AddWithValue("@Serie", Trim(txtSerie.Text))
        cmd.Parameters.AddWithValue("@Nombre", Trim(txtNombre.Text))
        cmd.Parameters.AddWithValue("@Estatus", Trim(CmbEstatus.Text))
        cmd.Parameters.AddWithValue("@Automatica", Trim(Automatica))
        cmd.Parameters.AddWithValue("@Externa", Trim(Externa))
        cmd.Parameters.AddWithValue("@Folio", Trim(TxtFolio.Text))
        ' Dates are sent as day-only text, so both are stored at midnight. The update instead
        ' sends explicit start-of-day and end-of-day times.
        cmd.Parameters.AddWithValue("@FechaInicio", Format(DpFechaIni.Value, "yyyy/MM/dd"))
        cmd.Parameters.AddWithValue("@FechaFin", Format(DpFechaFin.Value, "yyyy/MM/dd"))
        cmd.Parameters.AddWithValue("@FolioIni", txtFolioIni.Text)
        cmd.Parameters.AddWithValue("@FolioFin", txtFolioFin.Text)
        cmd.Parameters.AddWithValue("@Rel_Comprobante", IIf(chkRel_Comprobante.Checked, 1, 0))
        cmd.Parameters.AddWithValue("@id_usuario", Trim(Glb_Usuario))
        cmd.Parameters.AddWithValue("@fum", Trim(Format(Date.Now, "yyyy/MM/dd HH:mm:ss")))
        cmd.ExecuteNonQuery()
        InsertaSerie = True
        Exit Function
L0:
        InsertaSerie = False
        MsgBox(Err.Description, vbCritical, "Error ( InsertaSerie )")
    End Function

    ''' <summary>
    ''' Writes the capture values over the series record matched by company and series in the Where
    ''' clause, refreshing id_usuario and fum. It returns True after the command runs and False with
    ''' a message on error.
    ''' </summary>
    Private Function ModificaSerieContable(ByVal id_Empresa As String, ByVal id_Sucursal As String, ByVal id_Serie As String) As Boolean
        On Error GoTo L0
        Dim cmd As SqlClient.SqlCommand
        Dim Sql As String
        Dim Automatica As String = "NO"
        Dim Externa As String = "NO"

        ' Same "SI"/"NO" mapping as the insert, so TraerDatosSerie reads either result back the
        ' same way.
        If chkFolioSerie.Checked = True Then Automatica = "SI" Else Automatica = "NO"
        If chkSerieApEx.Checked = True Then Externa = "SI" Else Externa = "NO"

        Sql = ""
        Sql = Sql & " Update Series         "
        Sql = Sql & " Set Nombre = @Nombre,                      "
        Sql = Sql & " automatica = @Automatica,                          "
        Sql = Sql & " externa    = @Externa,                             "
        Sql = Sql & " folio      = @Folio,                       "
        Sql = Sql & " Estatus    = @Estatus,                     "
        Sql = Sql & " fechainicio= @FechaInicio,    "
        Sql = Sql & " fechafin   = @FechaFin,    "
        Sql = Sql & " folioini =  @FolioIni,"
        Sql = Sql & " foliofin   = @FolioFin,"
        Sql = Sql & " Rel_Comprobante = @Rel_Comprobante,"
        Sql = Sql & " id_usuario = @id_usuario,                          "
        Sql = Sql & " fum        = @fum    "
        Sql = Sql & " Where Id_empresa = @id_Empresa                     "
        Sql = Sql & " And Serie        = @id_Serie                       "
        cmd = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        cmd.Parameters.AddWithValue("@Nombre", Trim(txtNombre.Text))
        cmd.Parameters.AddWithValue("@Automatica", Trim(Automatica))
        cmd.Parameters.AddWithValue("@Externa", Trim(Externa))
        cmd.Parameters.AddWithValue("@Folio", Trim(TxtFolio.Text))
        cmd.Parameters.AddWithValue("@Estatus", Trim(CmbEstatus.Text))
        ' The start gets 00:00:00 and the end 23:59:59, so the validity runs from the first moment
        ' of the first day to the last second of the final day. A one-day series has both on the
        ' same date.
        cmd.Parameters.AddWithValue("@FechaInicio", Format(DpFechaIni.Value, "yyyy/MM/dd 00:00:00.000"))
        cmd.Parameters.AddWithValue("@FechaFin", Format(DpFechaFin.Value, "yyyy/MM/dd 23:59:59.000"))
        cmd.Parameters.AddWithValue("@FolioIni", txtFolioIni.Text)
        cmd.Parameters.AddWithValue("@FolioFin", txtFolioFin.Text)
        cmd.Parameters.AddWithValue("@Rel_Comprobante", IIf(chkRel_Comprobante.Checked, 1, 0))
        cmd.Parameters.AddWithValue("@id_usuario", Trim(Glb_Usuario))
        cmd.Parameters.AddWithValue("@fum", Format(Date.Now, "yyyy/MM/dd HH:mm:ss"))
        cmd.Parameters.AddWithValue("@id_Empresa", Trim(id_Empresa))
        cmd.Parameters.AddWithValue("@id_Serie", Trim(id_Serie))
        cmd.ExecuteNonQuery()
        ModificaSerieContable = True
        Exit Function
L0:
        ModificaSerieContable = False
        MsgBox(Err.Description, vbCritical, "Error ( ModificaSerieContable )")
    End Function

    ''' <summary>
    ''' Deletes the row matching company, branch and series, and CmdAceptar passes the branch saved
    ''' in Sucursal. It returns True once the command runs, whether or not a row matched, because
    ''' the affected count is not read.
    ''' </summary>
    Private Function EliminaSerieContable(ByVal id_Empresa As String, ByVal id_Sucursal As String, ByVal id_Serie As String) As Boolean
        On Error GoTo L0
        Dim cmd As SqlClient.SqlCommand
        Dim Sql As String

        Sql = ""
        Sql = Sql & " Delete Series "
        Sql = Sql & " Where Id_empresa = @id_Empresa                        "
        Sql = Sql & " And Id_sucursal  = @id_Sucursal                       "
        Sql = Sql & " And Serie        = @id_Serie                          "
        cmd = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        cmd.Parameters.AddWithValue("@id_Empresa", Trim(id_Empresa))
        cmd.Parameters.AddWithValue("@id_Sucursal", Trim(id_Sucursal))
        cmd.Parameters.AddWithValue("@id_Serie", Trim(id_Serie))
        cmd.ExecuteNonQuery()
        EliminaSerieContable = True
        Exit Function
L0:
        EliminaSerieContable = False
        MsgBox(Err.Description, vbOKOnly, "Error ( EliminaSerieContabke )")
    End Function

    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        ' Checks run in order and the first failure stops the save: a series is required; a
        ' branch, when given, must exist for the company; for new and modify the end date may not
        ' precede the start; and a new series code must not already exist. An empty branch passes
        ' the branch check.
        If Len(Trim(txtSerie.Text)) < 1 Then
            MsgBox("La Serie de Polizas es Obligatorio, Verifica ", MsgBoxStyle.Critical, "Falta Serie de Polizas") : Exit Sub
        End If

        If Trim(CmbSucursal.Text) <> "" And ExisteSucursal(Trim(Glb_Id_Empresa), Trim(CmbSucursal.Text)) <= 0 Then
            MsgBox("La Sucursal Seleccionada no se Localizo en la Base de Datos, Verifica Sucursal", MsgBoxStyle.Critical, "Sucursal no Existe") : Exit Sub
        End If

        If AccionSeriesContables = 1 Or AccionSeriesContables = 2 Then
            If DpFechaFin.Value < DpFechaIni.Value Then
                MsgBox("La Fecha de Fin Para Captura de Polizas no Puede Ser Inferior a la Fecha Inicial, Verifica Periodo de Captura de Polizas", MsgBoxStyle.Critical, "Sucursal no Existe") : Exit Sub
            End If
        End If

        If AccionSeriesContables = 1 Then
            ' ExisteSeriePolizas receives only the company and the series, and any count of 1 or
            ' more blocks the insert.
            If ExisteSeriePolizas(Trim(Glb_Id_Empresa), Trim(txtSerie.Text)) >= 1 Then
                MsgBox("La Serie : " & Trim(txtSerie.Text) & " ya Existe en la Empresa y Sucursal Seleccionada, Verifica Serie Contable", vbCritical, "Serie Existente")
                Exit Sub
            End If
        End If

        ' On success each case resets the capture, returns to the list and swaps the buttons back.
        ' On failure the capture tab stays open so the user can correct and retry.
        Select Case AccionSeriesContables
            Case 1
                If InsertaSerie() = True Then
                    MsgBox("La Serie de Polizas (" & Trim(txtSerie.Text) & ") Se Registro Correctamente", vbInformation, "Serie Registrada")
                    Reset()
                    SSTab.SelectedTab = TabConsulta
                    ActivaAcciones()
                    DesActivaOpciones()
                    RellenaGrid()
                End If

            Case 2
                If MsgBox("Modificar La Serie de Polizas : " & Trim(txtSerie.Text) & " ?", vbQuestion + vbYesNo, "Confirmar") = MsgBoxResult.Yes Then
                    If ModificaSerieContable(Trim(Glb_Id_Empresa), Trim(CmbSucursal.Text), Trim(txtSerie.Text)) = True Then
                        Reset()
                        SSTab.SelectedTab = TabConsulta
                        ActivaAcciones()
                        DesActivaOpciones()
                    End If
                    ' The grid is reloaded after a confirmed modify even when the update failed,
                    ' so the list shows what the database holds.
                    RellenaGrid()
                End If

            ' Viewing writes nothing and only returns to the list.
            Case 3
                Reset()
                SSTab.SelectedTab = TabConsulta
                ActivaAcciones()
                DesActivaOpciones()

            Case 4
                If MsgBox("Deseas Eliminar la Serie de Polizas (" & Trim(txtSerie.Text) & ") ?", vbQuestion + vbYesNo, "Confirmar") = MsgBoxResult.Yes Then
                    ' The branch comes from the Sucursal field saved when the row was picked from
                    ' the grid.
                    If EliminaSerieContable(Trim(Glb_Id_Empresa), Trim(Sucursal), Trim(txtSerie.Text)) = True Then
                        Reset()
                        SSTab.SelectedTab = TabConsulta
                        ActivaAcciones()
                        DesActivaOpciones()
                    End If
                    RellenaGrid()
                End If
        End Select
        ' Restores the plain title whichever case ran, replacing the action label set when the
        ' capture opened.
        Me.Text = My.Application.Info.ProductName
    End Sub

    Private Sub CmdCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancela.Click
        ' Cancelling a new, modify or delete shows a notice. Cancelling a view skips the notice
        ' and reloads the grid.
        Select Case AccionSeriesContables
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
        ' Runs for every code, so the list tab is shown even when no case matched, for example
        ' code 0 before any action.
        SSTab.SelectedTab = TabConsulta
        Me.Text = My.Application.Info.ProductName
    End Sub

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

    Private Sub txtFolio_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFolio.LostFocus
        ' Any non-numeric text, such as "12a", blanks the folio box.
        If Not IsNumeric(TxtFolio.Text) Then TxtFolio.Text = ""
    End Sub

    Private Sub BtnExporta_a_Excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExporta_a_Excel.Click
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", vbQuestion + vbYesNo, "Exportar a Excel") = vbYes Then
            ' The grid control itself is handed to Exporta_a_Excel, and the wait cursor covers the
            ' export.
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub CboSucursalConsulta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboSucursalConsulta.GotFocus
        ' The branch filter list is refilled each time the combo gets focus.
        pubRellenarCboSucursales(CboSucursalConsulta, True, Glb_TipoSucursales_Contabilidad)
    End Sub

    Private Sub txtSerie_TextChanged(sender As Object, e As EventArgs) Handles txtSerie.TextChanged

    End Sub

    Private Sub txtFolioIni_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFolioIni.KeyPress
        ' Lets only digits and control characters such as backspace through. Any other key is
        ' swallowed by setting Handled.
        If ((Char.IsNumber(e.KeyChar) Or e.KeyChar.Equals(Keys.Back)) Or Char.IsControl(e.KeyChar)) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtFolioFin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFolioFin.KeyPress
        If ((Char.IsNumber(e.KeyChar) Or e.KeyChar.Equals(Keys.Back)) Or Char.IsControl(e.KeyChar)) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtFolioFin_LostFocus(sender As Object, e As EventArgs) Handles txtFolioFin.LostFocus
        ' Normalizes the end folio: blank becomes 0, and an end below the start is raised to the
        ' start. Example: with start 5 and end "", the end becomes "0", then 0 < 5 sets it to "5".
        If txtFolioFin.Text = "" Then txtFolioFin.Text = 0
        If CDbl(txtFolioFin.Text) < CDbl(txtFolioIni.Text) Then txtFolioFin.Text = txtFolioIni.Text
        If Len(txtFolioIni.Text) = 0 Then txtFolioFin.Text = txtFolioIni.Text
    End Sub

    Private Sub txtFolioIni_LostFocus(sender As Object, e As EventArgs) Handles txtFolioIni.LostFocus
        ' A blank start becomes 0 so the end-folio check has a number to compare against.
        If txtFolioIni.Text = "" Then txtFolioIni.Text = 0
    End Sub

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick
        Dim Seleccionada As Integer
        ' Toggles the Select tick when its cell is clicked, coloring the row green when ticked and
        ' yellow when cleared. The cell holds a Boolean, and True converts to -1, not 1, so any
        ' nonzero value counts as ticked and goes to the clearing branch.
        If Grid.Rows.Count > 0 And e.RowIndex > -1 Then
            Seleccionada = Grid.Rows(e.RowIndex).Cells("ColSelect").Value
            If UCase(RTrim(Grid.Columns(e.ColumnIndex).Name.ToString)) = "COLSELECT" Then
                If Seleccionada = 0 Then
                    Grid.Rows(e.RowIndex).Cells("ColSelect").Value = 1
                    Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGreen
                Else
                    Grid.Rows(e.RowIndex).Cells("ColSelect").Value = 0
                    Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightYellow
                End If
            End If
        End If
    End Sub

    Private Sub Grid_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles Grid.RowsAdded
        ' Paints the row at e.RowIndex pink when its status is INACTIVO, then unlocks its Select
        ' cell so the user can tick it.
        If UCase(Trim(Grid.Rows(e.RowIndex).Cells("ColEstatus").Value)) = "INACTIVO" Then
            Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightPink
        End If

        Grid.Rows(e.RowIndex).Cells("ColSelect").ReadOnly = False
    End Sub

    Private Sub chkSeleccionar_CheckedChanged(sender As Object, e As EventArgs) Handles chkSeleccionar.CheckedChanged
        ' Writes the tick straight into dtSeries for every row, where 1 and 0 become True and
        ' False, then rebinds the table to the grid.
        If chkSeleccionar.Checked = True Then
            For Each fila As DataRow In dtSeries.Rows
                fila("Select") = 1
            Next
        Else
            For Each fila As DataRow In dtSeries.Rows
                fila("Select") = 0
            Next
        End If
        Grid.DataSource = dtSeries
    End Sub

    Private Sub FrameConsultas_Enter(sender As Object, e As EventArgs) Handles FrameConsultas.Enter

    End Sub

    Private Sub chkEditarFechas_CheckedChanged(sender As Object, e As EventArgs) Handles chkEditarFechas.CheckedChanged
        ' Validity editing is opt-in. The two date pickers, the select-all box and the apply
        ' button are usable only while chkEditarFechas is ticked.
        If chkEditarFechas.Checked = True Then
            dtpFechaIni.Enabled = True
            dtpFechaFin.Enabled = True
            chkSeleccionar.Enabled = True
            cmdEditarVigencia.Enabled = True
        Else
            dtpFechaIni.Enabled = False
            dtpFechaFin.Enabled = False
            chkSeleccionar.Enabled = False
            cmdEditarVigencia.Enabled = False
        End If
    End Sub

    Private Sub cmdEditarVigencia_Click(sender As Object, e As EventArgs) Handles cmdEditarVigencia.Click
        ' Applies one start and end date to all ticked series in a single batch. The same
        ' permission check and supervisor fallback as cmdModificar come first.
        If Not ChecaPermisoDeUsuario(Glb_Usuario, "MODIFICAR_SERIES_CTB") Then
            frmSupervisor.txtPermisoAutorizacion.Text = "MODIFICAR_SERIES_CTB"
            frmSupervisor.ShowDialog()
            If Supervisor <> "SI" Then
                MsgBox("No Tienes Permiso de Realizar Esta Operacion ( MODIFICAR_SERIES_CTB ) ", vbCritical, "Permiso Denegado")
                Exit Sub
            End If
        End If
            If Grid.Rows.Count > 0 Then
                dtUpdateVigencia.Clear()
                ' Only rows whose Select flag is set enter the batch, each with its own branch and
                ' series plus the shared dates and current user. With nothing ticked the batch is
                ' empty and is still sent.
                For Each fila As DataRow In dtSeries.Select("select=1", "")
                    RowTemDetalle = dtUpdateVigencia.NewRow
                    RowTemDetalle("id_empresa") = Glb_Id_Empresa
                    RowTemDetalle("id_sucursal") = fila("id_sucursal")
                    RowTemDetalle("serie") = fila("serie")
                    RowTemDetalle("FechaInicio") = dtpFechaIni.Value
                    RowTemDetalle("FechaFin") = dtpFechaFin.Value
                    RowTemDetalle("id_Usuario") = Glb_Usuario
                    dtUpdateVigencia.Rows.Add(RowTemDetalle)
                Next
                ' A return of 0 is taken as success: the grid reloads and unticking chkSeleccionar
                ' clears any leftover ticks. Any other value shows a message and keeps the ticks
                ' for a retry.
                If CONTA_SP_EDITA_VIGENCIA_SERIES(dtUpdateVigencia) = 0 Then
                    Call RellenaGrid()
                    chkSeleccionar.Checked = False
                Else
                    MsgBox("Error al intentar actualizar Vigencia de Series Contables, intenta nuevamente", vbExclamation, "Vigencia de Series Contables")
                End If
            End If
    End Sub
End Class
