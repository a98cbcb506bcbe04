' Runs a Windows form for maintaining cost-center records (company, cost type, cost center code,
' name) in a SQL Server database, using the shared connection Glb_cnnServer. The form has two
' modes. In list mode, RellenaGrid fills the grid on the consultation tab from filters. In capture
' mode, the New, Modify, Consult or Delete button loads or clears the capture tab and stores a
' number from 1 to 4 in AccionCentrosCostoConta. Aceptar and Cancelar then read that number to
' decide whether to insert, update, delete or just return to the list. The Activa and DesActiva
' helpers switch which buttons and inputs are enabled so that only one mode can be used at a time.
Imports System.Data.SqlClient

Public Class frmAbcCentrosCostoConta

    ''' <summary>
    ''' Together with idTipo and IdCentroCosto, holds the three key values taken from the current
    ''' grid row when Modificar, Consultar or Eliminar is pressed; they are passed to
    ''' TraerDatosCentroCosto to load the record.
    ''' </summary>
    Private IdEmpresa As String
    Private idTipo As String
    Private Afe As String
    Private IdCentroCosto As String
    Private NomCuenta As String
    Private Baja As String

    ''' <summary>
    ''' Re-runs the grid query with whatever company, type and text filters are current; the grid is
    ''' not filled on load, so this is the first point at which rows appear.
    ''' </summary>
    Private Sub CmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRefrescar.Click
        RellenaGrid()

    End Sub

    ''' <summary>
    ''' Centers the Fum column and sets the grid font; any error is shown in a message box instead
    ''' of stopping the form from loading.
    ''' </summary>
    Private Sub FormateaGrid()

        'formatea grid
        On Error GoTo L0

        Grid.Columns("ColFum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)

        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error ( FormateaGrid )")
    End Sub

   
    ''' <summary>
    ''' Turns on the list-mode buttons; every caller pairs it with DesActivaOpciones so that Aceptar
    ''' and Cancelar are off while the list is usable.
    ''' </summary>
    Private Sub ActivaAcciones()

        'prendemos todos los botones
        cmdNuevo.Enabled = True
        CmdModificar.Enabled = True
        CmdConsultar.Enabled = True
        CmdEliminar.Enabled = True
        CmdRefrescar.Enabled = True


    End Sub

    ''' <summary>
    ''' Turns on Aceptar and Cancelar for capture mode; callers pair it with DesActivaAcciones so
    ''' that a second action cannot start while one is pending.
    ''' </summary>
    Private Sub ActivaOpciones()

        'prendemos botones
        CmdAceptar.Enabled = True
        CmdCancelar.Enabled = True


    End Sub

    Private Sub DesActivaAcciones()


        'apagamos todos los botones
        cmdNuevo.Enabled = False
        CmdModificar.Enabled = False
        CmdConsultar.Enabled = False

        CmdEliminar.Enabled = False
        CmdRefrescar.Enabled = False

    End Sub

    Private Sub DesActivaOpciones()


        'apagamos todas las opciones
        CmdAceptar.Enabled = False
        CmdCancelar.Enabled = False

    End Sub

    ''' <summary>
    ''' Called on entering New and after every accept or cancel, so the capture tab never shows a
    ''' previous record when the form returns to list mode.
    ''' </summary>
    Private Sub Reset()
        'esta funcion vaciara todos los controles de la forma
        'para preparase para una nueva operacion

        CmbEmpresa.SelectedIndex = -1
        TxtCentroCosto.Text = ""
        TxtNombre.Text = ""
        CmbTipo.Text = ""
        TxtUsuario.Text = Trim(Glb_Usuario) ' nombre del usuarios que accesa la operacion
        TxtFum.Text = Format(Date.Now, "dd/MM/yyyy HH:mm:ss")   'fecha actual de la accion

    End Sub

    ''' <summary>
    ''' Only the three key inputs are toggled here; TxtNombre keeps whatever enabled state it
    ''' already has, so it stays editable in every mode.
    ''' </summary>
    Private Sub ActivaControles()

        'activamos los controles de captura
        CmbEmpresa.Enabled = True
        CmbTipo.Enabled = True
        TxtCentroCosto.Enabled = True

    End Sub


    Private Sub DesActivaControles()

        'desactivamos los controles de captura
        CmbEmpresa.Enabled = False
        CmbTipo.Enabled = False
        TxtCentroCosto.Enabled = False
    End Sub

    ''' <summary>
    ''' The type combos are filled before SelectedIndex is set to 0, because that assignment needs
    ''' at least one item in CmbTipoConsulta.
    ''' </summary>
    Private Sub frmAbcCentrosCostoConta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'funcion de inicio


        Call btnMostrar(CmdRefrescar)

        'formateamos nuestro grid
        Call FormateaGrid()

        'LLENAMOS DATOS DE CONFIGURACION
        Call pubRellenarCboEmpresas(CmbEmpresa, False)
        Call CargaTiposCentrosCosto(CmbTipoConsulta, True)
        Call CargaTiposCentrosCosto(CmbTipo, False)
        CmbTipoConsulta.SelectedIndex = 0

        'accesamos las acciones
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then
            Call EvaluarAcciones(Me.Name, Nothing, CmdModificar, CmdConsultar, CmdEliminar)
        End If

    End Sub

    ''' <summary>
    ''' Stacks the tab control and grid below the action frame with a 40-pixel margin each, e.g. a
    ''' 600-high form with an 80-high frame gives a tab of 480 and a grid of 360; any error from
    ''' either assignment is skipped.
    ''' </summary>
    Private Sub frmAbcCentrosCostoConta_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        On Error Resume Next
        SSTab.Height = Me.Height - FrameAcciones.Height - 40
        Grid.Height = SSTab.Height - FrameAcciones.Height - 40

    End Sub


    ''' <summary>
    ''' Changes only Nombre, Fum and id_Usuario of the row matched by the three keys. The keys come
    ''' from inputs that Modificar disables, so they are the values loaded by TraerDatosCentroCosto.
    ''' The result is True once the statement runs, even if no row matched. The L0 block is reached
    ''' only through an error, because Return exits before it.
    ''' </summary>
    Private Function ModificaCentroCostoConta(ByVal Empresa As String, ByVal Tipo As String, ByVal CentroCosto As String) As Boolean
        On Error GoTo L0

        'ESTA FUNCION ACTUALIZA EL CENTRO DE COSTO

        Dim StrElimina As String

        StrElimina = ""
        StrElimina = StrElimina & " Update CentrosCostoConta  "
        StrElimina = StrElimina & " Set Nombre = @Nombre,      "
        StrElimina = StrElimina & " Fum           = @Fum ,"
        StrElimina = StrElimina & " id_Usuario    = @Usuario        "
        StrElimina = StrElimina & " Where Id_Empresa  = @Empresa       "
        StrElimina = StrElimina & " And Tipo_Costo    = @Tipo          "
        StrElimina = StrElimina & " And id_Ccosto     = @CentroCosto"

        Dim cmdelimina As SqlCommand = New SqlCommand(StrElimina, Glb_cnnServer)
        ' The new name is read straight from the capture box rather than from a parameter, so the
        ' caller must leave TxtNombre holding the edited value.
        cmdelimina.Parameters.AddWithValue("@Nombre", Trim(TxtNombre.Text))
        ' The timestamp is sent as text in year-first order, unlike the day-first form shown in
        ' TxtFum and the grid.
        cmdelimina.Parameters.AddWithValue("@Fum", Format(Date.Now, "yyyy/MM/dd HH:mm:ss"))
        cmdelimina.Parameters.AddWithValue("@Usuario", Trim(Glb_Usuario))
        cmdelimina.Parameters.AddWithValue("@Empresa", Trim(Empresa))
        cmdelimina.Parameters.AddWithValue("@Tipo", Trim(Tipo))
        cmdelimina.Parameters.AddWithValue("@CentroCosto", Trim(CentroCosto))
        cmdelimina.ExecuteNonQuery()
        Return True

L0:
        ModificaCentroCostoConta = False
        MsgBox(Err.Description, vbOKOnly, "Error ( ModificaCentroCostoConta )")
    End Function

    ''' <summary>
    ''' Deletes the row matched by the three keys. It has no error handler, so an exception from
    ''' ExecuteNonQuery reaches CmdAceptar_Click, and True is returned whether or not a row was
    ''' removed.
    ''' </summary>
    Private Function EliminaCentroCosto(ByVal Empresa As String, ByVal Tipo As String, ByVal CentroCosto As String) As Boolean


        'esta funcion elimina el registro que solicite el usuario

        Dim StrElimina As String
        StrElimina = ""
        StrElimina = StrElimina & " Delete CentrosCostoConta   "
        StrElimina = StrElimina & " Where Id_Empresa  = @Empresa       "
        StrElimina = StrElimina & " And Tipo_Costo    = @Tipo          "
        StrElimina = StrElimina & " And id_Ccosto     = @CentroCosto"


        Dim cmdelimina As SqlCommand = New SqlCommand(StrElimina, Glb_cnnServer)
        cmdelimina.Parameters.AddWithValue("@Empresa", Trim(Empresa))
        cmdelimina.Parameters.AddWithValue("@Tipo", Trim(Tipo))
        cmdelimina.Parameters.AddWithValue("@CentroCosto", Trim(CentroCosto))
        cmdelimina.ExecuteNonQuery()
        Return True

      

    End Function

    ''' <summary>
    ''' Builds the list query from a fixed base and adds one AND clause per active filter. The
    ''' company filter comes from the main window's CboEmpresas, the type filter from
    ''' CmbTipoConsulta, and the text filter from TxtFiltro. The reader's rows are then copied into
    ''' the grid in company, type, code and name order.
    ''' </summary>
    Public Sub RellenaGrid()

        Dim consulta As String

        consulta = ""
        consulta = consulta & " Select        "
        consulta = consulta & " Tipo_Costo,   "
        consulta = consulta & " id_empresa,   "
        consulta = consulta & " id_sucursal,  "
        consulta = consulta & " Id_CCosto,    "
        consulta = consulta & " Nombre,       "
        consulta = consulta & " Nivel,        "
        consulta = consulta & " Naturaleza,   "
        consulta = consulta & " Afectable,    "
        consulta = consulta & " Cuenta1,      "
        consulta = consulta & " Cuenta2,      "
        consulta = consulta & " Cuenta3,      "
        consulta = consulta & " Fum,          "
        consulta = consulta & " Id_usuario    "
        consulta = consulta & " From CentrosCosto CC  "
        consulta = consulta & " Where Id_Empresa <> 'NINGUNA'     "

        If Trim(MdiPrincipal.CboEmpresas.Text) <> "TODAS" And Trim(MdiPrincipal.CboEmpresas.Text) <> "TODOS" And Trim(MdiPrincipal.CboEmpresas.Text) <> "" Then
            consulta = consulta & " And Id_empresa  = @Empresa"
        End If

        If Trim(CmbTipoConsulta.Text) <> "TODAS" And Trim(CmbTipoConsulta.Text) <> "TODOS" And Trim(CmbTipoConsulta.Text) <> "" Then
            consulta = consulta & " And Tipo_Costo  = @Tipo "
        End If

        If Trim(TxtFiltro.Text) <> "" Then
            ' Matches the text anywhere in either the code or the name, e.g. a filter of "10"
            ' matches code "A100" and a name containing "10".
            consulta = consulta & " And (id_Ccosto like ('%' + @Filtro + '%') Or Nombre like ('%' + @Filtro + '%'))"
        End If

        consulta = consulta & " Order By id_Empresa Asc , Tipo_Costo Asc , id_Ccosto Asc, Nombre Asc  "
        Dim cmd As New SqlCommand(consulta, Glb_cnnServer)
        ' All three parameters are always added; the query text only refers to those whose clause
        ' was appended above.
        cmd.Parameters.AddWithValue("@Empresa", Trim(MdiPrincipal.CboEmpresas.Text))
        cmd.Parameters.AddWithValue("@Tipo", Trim(CmbTipoConsulta.Text))
        cmd.Parameters.AddWithValue("@Filtro", Trim(TxtFiltro.Text))
        ' The reader is opened before the Try, so an error in ExecuteReader itself skips the Catch
        ' and leaves the cursor unchanged.
        Dim reg As SqlDataReader = cmd.ExecuteReader()

        Dim conta As Integer = 0
        Try

        Cursor = Cursors.WaitCursor
        ' Existing rows are cleared before reading, so a refresh replaces the list rather than
        ' appending to it.
        Grid.Rows.Clear()

        If reg.HasRows Then
            ' recorremos el 'answer set' y obtenemos la informacion de los centros de costo
            Do While reg.Read() = True

                ' Display the data in the row.
                Grid.Rows.Add(Trim(reg("id_empresa")), Trim(reg("tipo_costo")),
                            Trim(reg("id_ccosto")),
                            Trim(reg("nombre")),
                            Format(reg("Fum"), "dd/MM/yyyy HH:mm:ss"),
                            Trim(reg("id_Usuario")))
                ' Value is set before Maximum is raised, and on each pass Value equals the
                ' previous Maximum, so it never exceeds it; after three rows Value is 3 and
                ' Maximum 4, and the line after the loop moves Value to 4.
                conta = conta + 1
                Barra.Value = conta
                Barra.Maximum = conta + 1
            Loop

        End If
        Catch
            ' On a read error the reader is closed, because an open reader would block further
            ' commands on the shared connection. The cursor is restored and the exception is
            ' rethrown to the caller.
            reg.Close()
            Cursor = Cursors.Default
            Throw
        End Try

        Barra.Value = Barra.Maximum
        Cursor = Cursors.Default
        ' The trailing blank row is always added, even when no rows were found, so the grid holds
        ' one more row than the count shown in the title.
        Grid.Rows.Add("", "", "", "", "", "") 'agregamos una fila vacia con el proposito de que se vea la ultima actualizacion
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow
        ' The title reports only the rows read, e.g. three records give "(3) Centros de Costo de
        ' Contabilidad Encontrados".
        Me.Text = My.Application.Info.ProductName + " (" & conta & ") Centros de Costo de Contabilidad Encontrados "
        reg.Close()
        reg = Nothing

    End Sub

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        ' Disposing the form closes it, and its pending action, if any, is dropped without the
        ' Cancelar path running.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Sets action 1, switches to capture mode with empty inputs and the key inputs enabled, and
    ''' preselects the global company.
    ''' </summary>
    Private Sub cmd_Nuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click

        'ponmos las acciones disponibles
        AccionCentrosCostoConta = 1 'nos indica que es un nuevo centro de costo
        'esta funcion prepara las opciones para un nuevo registro

        DesActivaAcciones() 'desactiva la barra de acciones
        ActivaOpciones() 'activamos las opciones de aceptar cancelar

        'ACTIVAMOS LOS CONTROLES
        ActivaControles()

        'vaciamos los datos
        Reset()

        SSTab.SelectedTab = TabCaptura
        TxtUsuario.Text = Glb_Usuario  'colocamos el usuario que accedio a esta funcion
        ' Overwrites the full timestamp written by Reset with today's date only.
        TxtFum.Text = Format(Date.Today, "dd/MM/yyyy")
        CmbEmpresa.Text = Glb_Id_Empresa
        CmbEmpresa.Focus()

        Me.Text = "Nuevo Centro de Costo"

    End Sub

    ''' <summary>
    ''' Rejects only a grid with no rows at all; the keys are read from the row of the current cell.
    ''' If the record is found, the key inputs are disabled again so the update in Aceptar targets
    ''' the record that was loaded.
    ''' </summary>
    Private Sub CmdModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdModificar.Click


        'esta funcion nos ayuda a administrar las solicitudes de los usuarios para modificar datos de los centros de costo
        'validamos que la celda que este seleccionada por el usuario

        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Celda Invalida")
            Exit Sub 'salimos de la funcion

        End If

        'obtiene el tipo de accion
        AccionCentrosCostoConta = 2

        'OBTENEMOS EL CODIGO DEL CENTRO DE COSTO A MODIDICAR
        IdEmpresa = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColEmpresa").Value.ToString
        idTipo = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColTipo").Value.ToString
        IdCentroCosto = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColCentroCosto").Value.ToString

        'traemos informacion del centro de costo a modificar
        If TraerDatosCentroCosto(Trim(IdEmpresa), Trim(idTipo), Trim(IdCentroCosto)) Then
            ActivaControles()
            SSTab.SelectedTab = TabCaptura
            ActivaOpciones()
            DesActivaAcciones()

            'desactivamos los controles que no
            CmbEmpresa.Enabled = False
            CmbTipo.Enabled = False
            TxtCentroCosto.Enabled = False
            Me.Text = "Modificar Centro de Costo"
        Else
            MsgBox("El Centro de Costo Seleccionado No Se Localizo, Refresca Datos e Intenta de Nuevo ", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Centro de Costo no Localizado")
        End If
    End Sub

    ''' <summary>
    ''' Requires more than one row, because RellenaGrid always appends a blank row and a grid of one
    ''' row holds no record; all inputs are disabled, so Aceptar only returns to the list.
    ''' </summary>
    Private Sub CmdConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdConsultar.Click

        'consultamos infromacion del centro de costo seleccionado

        If Grid.Rows.Count <= 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Celda Invalida")
            Exit Sub 'salimos de la funcion
        End If

        'obtiene el tipo de accion
        AccionCentrosCostoConta = 3

        'OBTENEMOS EL CODIGO DEL CENTRO DE COSTO del grid
        IdEmpresa = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColEmpresa").Value.ToString
        idTipo = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColTipo").Value.ToString
        IdCentroCosto = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColCentroCosto").Value.ToString

        'traemos informacion del centro de costo a consultar
        If TraerDatosCentroCosto(Trim(IdEmpresa), Trim(idTipo), Trim(IdCentroCosto)) Then
            'mandamos a la tab de captura
            DesActivaControles()
            SSTab.SelectedTab = TabCaptura
            ActivaOpciones()
            DesActivaAcciones()
            Me.Text = "Consultando Centro de Costo"
        Else
            MsgBox("El Centro de Costo Seleccionado No Se Localizo, Refresca Datos e Intenta de Nuevo ", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Centro de Costo no Localizado")
        End If
    End Sub


    ''' <summary>
    ''' Same row check and key reading as Modificar; the record is shown read-only and the deletion
    ''' happens only after the confirmation in Aceptar.
    ''' </summary>
    Private Sub CmdEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEliminar.Click


        'validamos que la celda que este seleccionada por el usuario
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Celda Invalida")
            Exit Sub 'salimos de la funcion
        End If

        'obtiene el tipo de accion
        AccionCentrosCostoConta = 4

        'OBTENEMOS EL CODIGO DEL CENTRO DE COStO DE Grid
        IdEmpresa = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColEmpresa").Value.ToString
        idTipo = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColTipo").Value.ToString
        IdCentroCosto = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColCentroCosto").Value.ToString

        'traemos informacion del centro de costo a eliminar
        If TraerDatosCentroCosto(Trim(IdEmpresa), Trim(idTipo), Trim(IdCentroCosto)) Then
            'mandamos a la tab de captura
            DesActivaControles()
            SSTab.SelectedTab = TabCaptura
            ActivaOpciones()
            DesActivaAcciones()
            Me.Text = "Eliminar Centro de Costo"
        Else
            MsgBox("El Centro de Costo Seleccionado No Se Localizo, Refresca Datos e Intenta de Nuevo ", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Centro de Costo no Localizado")
        End If
    End Sub

    ''' <summary>
    ''' Fills the capture inputs with the record matching the three keys and returns True if at
    ''' least one row was read. If several rows came back, each one overwrites the inputs and the
    ''' last one read stays shown. Errors are reported in a message box and give False.
    ''' </summary>
    Private Function TraerDatosCentroCosto(ByVal IdEmpresa As String, ByVal Tipo As String, ByVal CentroCosto As String) As Boolean
        On Error GoTo L0

        'esta funcion se encarga de llenar los datos del formulario de captura
        Dim strsql As String
        strsql = ""
        strsql = strsql & " Select Tipo_Costo,"
        strsql = strsql & " id_ccosto,    "
        strsql = strsql & " id_empresa,   "
        strsql = strsql & " Nombre,       "
        strsql = strsql & " Nivel,        "
        strsql = strsql & " Naturaleza,   "
        strsql = strsql & " Afectable,    "
        strsql = strsql & " Cuenta1,      "
        strsql = strsql & " Cuenta2,      "
        strsql = strsql & " Cuenta3,      "
        strsql = strsql & " Fum,          "
        strsql = strsql & " Id_usuario    "
        strsql = strsql & " From CentrosCostoConta "
        strsql = strsql & " Where id_empresa  = @Empresa     "
        strsql = strsql & " And tipo_Costo    = @Tipo          "
        strsql = strsql & " And id_ccosto     = @CentroCosto   "
        Dim cmd As New SqlCommand(strsql, Glb_cnnServer)
        cmd.Parameters.AddWithValue("@Empresa", Trim(IdEmpresa))
        cmd.Parameters.AddWithValue("@Tipo", Trim(Tipo))
        cmd.Parameters.AddWithValue("@CentroCosto", Trim(CentroCosto))
        Dim reg As SqlDataReader = cmd.ExecuteReader()
        ' The result starts as False and only becomes True inside the read loop, so an empty
        ' result reports the record as not found.
        TraerDatosCentroCosto = False

        If reg.HasRows Then
            ' recorremos el 'answer set' y obtenemos la informacion del centro de costo
            Do While reg.Read() = True

                CmbEmpresa.Text = Trim(reg("id_empresa"))
                TxtCentroCosto.Text = Trim(reg("id_Ccosto"))
                TxtNombre.Text = Trim(reg("nombre"))
                CmbTipo.Text = Trim(reg("Tipo_costo"))
                TxtFum.Text = Format(reg("Fum"), "dd/MM/yyyy HH:mm:ss")
                TxtUsuario.Text = Trim(reg("id_Usuario"))

                TraerDatosCentroCosto = True
            Loop

        End If
        reg.Close()


        Exit Function
L0:
        ' The reader is checked for Nothing because the error may come from ExecuteReader, before
        ' reg was ever assigned.
        If reg IsNot Nothing Then reg.Close()
        TraerDatosCentroCosto = False
        MsgBox(Err.Description, vbOKOnly, "Error ( TraerDatosCentroCostoConta )")

    End Function

    ''' <summary>
    ''' Actions 1–2 and 4–7 show a cancellation notice and action 3 returns silently; each of these
    ''' returns to the list tab. The action number is then reset to 0, and any other value only
    ''' changes the title.
    ''' </summary>
    Private Sub CmdCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancelar.Click


        'determinanos el tipo de accion que queremos cancela
        Select Case AccionCentrosCostoConta
            Case 1 To 2
                MsgBox("Accion Cancelada", vbExclamation + vbOKOnly, "Cancelar")

                'reiniciamos la forma
                Reset()
                SSTab.SelectedTab = TabConsulta
                ActivaAcciones()
                DesActivaOpciones()
            Case 3
                'reiniciamos la forma
                Reset()
                SSTab.SelectedTab = TabConsulta
                ActivaAcciones()
                DesActivaOpciones()
            Case 4 To 7
                MsgBox("Accion Cancelada", vbExclamation + vbOKOnly, "Cancelar")
                Reset()
                SSTab.SelectedTab = TabConsulta
                ActivaAcciones()
                DesActivaOpciones()

        End Select

        AccionCentrosCostoConta = 0
        Me.Text = " Catalogo de Centros de Costo"


    End Sub

    ''' <summary>
    ''' The type check runs before the action is chosen, so it applies to consult and delete as
    ''' well. Unlike Cancelar, this handler does not reset AccionCentrosCostoConta, and a declined
    ''' confirmation leaves the form in capture mode.
    ''' </summary>
    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click


        If Len(Trim(CmbTipo.Text)) <= 0 Then
            MsgBox("El Tipo de Centro de Costo no Puede Estar Vacio, Verifica la Informacion", MsgBoxStyle.Critical + vbOKOnly, "Falta Tipo de Centro De Costo")
            Exit Sub
        End If

        'determinamos el tipo de accion que haremos
        Select Case AccionCentrosCostoConta
            Case 1 'registramos el nuevo centro de costo
                ' The combo and text values are passed untrimmed here, while the update and delete
                ' calls trim them first; the list is refreshed only when the insert reports
                ' success.
                If InsertaCentroCostoConta(CmbEmpresa.Text, CmbTipo.Text, TxtCentroCosto.Text, TxtNombre.Text) Then
                    MsgBox("El centro de costo : " & Trim(TxtCentroCosto.Text) & Chr(13) & _
                           " de la Empresa : " & Trim(CmbEmpresa.Text) & " Se registro correctamente", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Centro de Costo Registrado")
                    Reset()
                    SSTab.SelectedTab = TabConsulta
                    ActivaAcciones()
                    DesActivaOpciones()

                    'refrescamos los datos del usuario
                    RellenaGrid()
                End If


            Case 2 'modificamos al centro de costo

                If MsgBox("Desea Modificar el centro de costo : " & Trim(TxtCentroCosto.Text) & Chr(13) & _
                      "de la Empresa : " & Trim(CmbEmpresa.Text), vbQuestion + vbYesNo, "Confirmar") = vbYes Then
                    If ModificaCentroCostoConta(Trim(CmbEmpresa.Text), Trim(CmbTipo.Text), Trim(TxtCentroCosto.Text)) Then
                        Reset()
                        SSTab.SelectedTab = TabConsulta
                        ActivaAcciones()
                        DesActivaOpciones()

                        'refrescamos los datos del usuario
                        RellenaGrid()
                    End If

                End If

            Case 3
                Reset()
                SSTab.SelectedTab = TabConsulta
                ActivaAcciones()
                DesActivaOpciones()
            Case 4 'validamos si hay que eliminar
                If MsgBox("Deseas Eliminar El Centro de Costo : " & Trim(TxtCentroCosto.Text) & Chr(13) & _
                       "de la Empresa : " & Trim(CmbEmpresa.Text), vbYesNo + vbQuestion, "Confirmar") = vbYes Then

                    ' The keys come from the disabled inputs loaded by TraerDatosCentroCosto, so
                    ' they match the record the user confirmed.
                    If EliminaCentroCosto(Trim(CmbEmpresa.Text), Trim(CmbTipo.Text), Trim(TxtCentroCosto.Text)) Then
                        Reset()

                        SSTab.SelectedTab = TabConsulta
                        ActivaAcciones()
                        DesActivaOpciones()

                        'refrescamos los datos del usuario
                        RellenaGrid()
                    End If

                End If

        End Select
        Me.Text = "Lista de Centros de Costo de CONTABILIDAD"
    End Sub


    ''' <summary>
    ''' Exports whatever rows the grid currently shows, including the trailing blank row, with a
    ''' wait cursor around the call.
    ''' </summary>
    Private Sub BtnExporta_a_Excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExporta_a_Excel.Click

        Dim RespuestaMsg As MsgBoxResult
        RespuestaMsg = MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exportar a Excel")
        If RespuestaMsg = vbYes Then

            Cursor = Cursors.WaitCursor
            Call Exporta_a_Excel(Grid)
            Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Together with the handlers below, sets the global BtnCancelar flag to True while the pointer
    ''' is over Cancelar or Salir and to False when it leaves either button.
    ''' </summary>
    Private Sub CmdCancelar_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancelar.MouseEnter
        BtnCancelar = True
    End Sub

    Private Sub CmdCancelar_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancelar.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdCancelar_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancelar.MouseLeave
        BtnCancelar = False
    End Sub

    Private Sub CmdSalir_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseEnter
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseLeave
        BtnCancelar = False
    End Sub


End Class
