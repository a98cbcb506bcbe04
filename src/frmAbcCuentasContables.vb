''' <summary>
''' Maintains the chart of accounts in table CuentasCtb for one company, using a query tab where a
''' filtered grid lists accounts and a capture tab where one account is created, edited, viewed or
''' deleted. The action buttons set the shared code AccionCuentasContables (1 new, 2 modify, 3 view,
''' 4 delete), fill or clear the capture tab and swap the action buttons for Aceptar/Cancela, and
''' CmdAceptar_Click later dispatches on that same code. For a new account, leaving the code box
''' splits the code on its dots into major account, parent and level, copies attributes from the
''' major account and stores the parent's Afectable flag in form fields that InsertaCuentaCtb reads
''' inside the transaction opened by CmdAceptar_Click. EstableceSql and AsignaParametrosConsulta
''' build and bind one filter query that feeds both the grid and the report dataset, so both follow
''' the same filters.
''' </summary>
Public Class frmAbcCuentasContables

    '************************************************************************************
    '   Menu Para Dar de Alta Cuentas Contables
    '*************************************************************************************

    'Variables Para Modulo de Cuentas
    Private sql2, SqlCriterio As String
    Private Id_Empresa, Id_Cuenta As String
    Private RenglonGrid, ColumnaGrid As Integer
    ''' <summary>
    ''' Set to "SI" by txtCuentaContable_LostFocus when Afectacion marks the typed code as
    ''' afectable.
    ''' </summary>
    Private Glb_Afectable As String
    Dim nivel As Integer
    Dim Mayor As String
    Dim Buscar As String
    ''' <summary>
    ''' Output of Afectacion for the last code typed; with a company and a code present it comes
    ''' back True.
    ''' </summary>
    Dim Afectable As Boolean
    ''' <summary>
    ''' Level of the typed code as computed by Afectacion: the number of dots plus one, e.g. 3 for
    ''' 1010.01.001.
    ''' </summary>
    Dim Niveles As Integer
    ''' <summary>
    ''' CtaPadre holds the typed code up to its last dot, or "" when the code has no dot;
    ''' InsertaCuentaCtb uses the empty value to skip updating a parent.
    ''' </summary>
    Dim CtaPadre, Cuenta As String
    ''' <summary>
    ''' Number of dots in the typed code, set by Afectacion; txtCuentaContable_LostFocus only
    ''' reports a missing major account when this is non-zero.
    ''' </summary>
    Dim SP As Integer
    Dim Btn_Revisar As Boolean
    ''' <summary>
    ''' Afecta holds the parent's Afectable value and CtaLoc the parent's code, both read by
    ''' AfecCtaAnt and later used by InsertaCuentaCtb to mark the parent as not afectable.
    ''' </summary>
    Dim Afecta, CtaLoc As String
    ''' <summary>
    ''' Set by BuscaNivCtas to True only after it deletes a row, False otherwise.
    ''' </summary>
    Dim MasNiveles As Boolean
    ''' <summary>
    ''' Typed report table that GeneraReporteCuentas clears and refills and BtnReporte_Click hands
    ''' to the report as its data source.
    ''' </summary>
    Dim DtCuentas As New dsContabilidad.rptCuentasCtbDataTable
    Dim RowTemp As DataRow
    ''' <summary>
    ''' Transaction opened in CmdAceptar_Click for insert and modify; it is committed when the
    ''' worker function returns True and rolled back when it returns False.
    ''' </summary>
    Dim Transa As SqlClient.SqlTransaction

    ''' <summary>
    ''' Stacks the tab control under the option frame and the grid under the query frame, each with
    ''' a 40-pixel margin; any error raised while resizing is skipped by On Error Resume Next.
    ''' </summary>
    Private Sub frmAbcCuentasContables_SizeChanged(ByVal sender As Object, _
                     ByVal e As System.EventArgs) Handles MyBase.SizeChanged

        On Error Resume Next

        SSTab.Height = Me.Height - FrameOpciones.Height - 40
        Grid.Height = SSTab.Height - FrameConsultas.Height - 40


    End Sub

    ''' <summary>
    ''' Columns are looked up by their design-time names, so renaming a grid column means changing
    ''' the names here and in the grid-reading code of the click handlers.
    ''' </summary>
    Private Sub FormateaGrid()

        Grid.Columns("ColNivel").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColId_Mayor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColBaja").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColEstatus").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColAfectable").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColExterna").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        With Grid

            .DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)

        End With
    End Sub

    ''' <summary>
    ''' Opens the capture fields for editing; major account, level and afectable stay disabled
    ''' because txtCuentaContable_LostFocus derives them from the typed code.
    ''' </summary>
    Private Sub ActivaControles()

        CmbEmpresa.Enabled = True
        CmbSucursal.Enabled = True
        txtCuentaContable.Enabled = True
        txtIdMayor.Enabled = False
        CmbNivel.Enabled = False
        cmbAfectable.Enabled = False
        txtNombre.Enabled = True
        cmbNaturaleza.Enabled = True
        cmbExterna.Enabled = True
        cmbBaja.Enabled = True
        cmbTipo.Enabled = True
        CmbSubTipo.Enabled = True
        CmbTipoCuenta.Enabled = True
        txtOrden.Enabled = True
        TxtClave1.Enabled = True
        txtClave3.Enabled = True
        txtGrupoFiscal.Enabled = True
        txtClave4.Enabled = True
        txtClave5.Enabled = True

    End Sub

    ''' <summary>
    ''' Locks every capture field, which the view and delete actions use so the shown account cannot
    ''' be changed before Aceptar.
    ''' </summary>
    Private Sub DesActivaControles()

        CmbEmpresa.Enabled = False
        CmbSucursal.Enabled = False
        txtCuentaContable.Enabled = False
        txtIdMayor.Enabled = False
        CmbNivel.Enabled = False
        cmbAfectable.Enabled = False
        txtNombre.Enabled = False
        cmbNaturaleza.Enabled = False
        cmbExterna.Enabled = False
        cmbBaja.Enabled = False
        cmbTipo.Enabled = False
        CmbSubTipo.Enabled = False
        CmbTipoCuenta.Enabled = False
        txtOrden.Enabled = False
        TxtClave1.Enabled = False
        txtClave3.Enabled = False
        txtGrupoFiscal.Enabled = False
        txtClave4.Enabled = False
        txtClave5.Enabled = False

    End Sub

    ''' <summary>
    ''' The action buttons and the Aceptar/Cancela pair are switched in opposite directions, so only
    ''' one mode is available at a time.
    ''' </summary>
    Private Sub ActivaAcciones()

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

    ''' <summary>
    ''' Clears the capture tab to the defaults of a new account; the time shown in txtFum is only
    ''' for display, because the insert and update write their own timestamp.
    ''' </summary>
    Private Sub Reset()

        CmbEmpresa.Text = Glb_Id_Empresa
        txtCuentaContable.Text = ""
        txtIdMayor.Text = ""
        CmbNivel.Text = ""
        cmbAfectable.Text = ""
        txtNombre.Text = ""
        cmbNaturaleza.Text = "ACREEDORA"
        cmbExterna.Text = "NO"
        cmbBaja.Text = "NO"
        cmbTipo.Text = "BALANCE"
        CmbSubTipo.Text = "ACTIVO"
        CmbTipoCuenta.Text = ""
        txtOrden.Text = ""
        TxtClave1.Text = ""
        txtClave3.Text = ""
        txtGrupoFiscal.Text = ""
        txtClave4.Text = ""
        txtClave5.Text = ""
        txtFum.Text = Format(Date.Now, "dd/MM/yyyy HH:mm:ss")
        txtUsuario.Text = Trim(Glb_Usuario)

    End Sub

    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRefrescar.Click
        RellenaGrid()
    End Sub

    ''' <summary>
    ''' Code 1 must be set before the user leaves the code box, since txtCuentaContable_LostFocus
    ''' only validates and derives fields when the action is 1.
    ''' </summary>
    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click

        AccionCuentasContables = 1

        DesActivaAcciones()
        ActivaOpciones()
        ActivaControles()
        ' Reset runs after ActivaControles so the freshly enabled fields start from the defaults.
        Reset()

        SSTab.SelectedTab = TabCaptura

        CmbEmpresa.Focus()

        Me.Text = " Nueva Cuenta Contable "

    End Sub

    Private Sub frmAbcCuentasContables_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        VOficina.btnMostrar(CmdRefrescar)
        FormateaGrid()

        ' An index of -1 leaves the level filter empty, so EstableceSql adds no level condition
        ' until the user picks one.
        CboNivelConsulta.SelectedIndex = -1

        pubRellenarCboEmpresas(CmbEmpresa, False)

        ' Both filters start on their first list item.
        CboBajaConsulta.SelectedIndex = 0
        CboNaturalezaConsulta.SelectedIndex = 0

        ' Only a profile of type INCLUYENTE passes the four action buttons to EvaluarAcciones.
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then
            Call EvaluarAcciones(Me.Name, cmdNuevo, CmdModificar, CmdConsultar, CmdEliminar)
        End If

    End Sub

    Private Sub cmdModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdModificar.Click

        ' RellenaGrid always appends a blank row, so after a refresh the count is at least 1;
        ' choosing that blank row gives empty codes, TraerDatosCuentaContable finds nothing and
        ' the not-found message appears.
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        AccionCuentasContables = 2

        ' Company and account code are read from the row of the current cell and kept in form
        ' fields for the load below.
        Id_Empresa = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColId_Empresa").Value.ToString
        Id_Cuenta = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColId_CuentaCtb").Value.ToString

        If TraerDatosCuentaContable(Id_Empresa, Id_Cuenta) = True Then
            ActivaControles()
            ActivaOpciones()
            DesActivaAcciones()
            ' The code and the type stay locked while modifying because ModificaCuentaCtb finds
            ' the row by the code in txtCuentaContable.
            txtCuentaContable.Enabled = False
            cmbTipo.Enabled = False

            SSTab.SelectedTab = TabCaptura

            Me.Text = " Modificar Cuenta Contable "
        Else
            MsgBox("La Cuenta Seleccionada No Se Localizo, Refresca Datos e Intenta de Nuevo", MsgBoxStyle.Critical, "Cuenta no Localizada")
        End If

    End Sub

    Private Sub cmdConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdConsultar.Click

        ' Requires more than one row, that is at least one account besides the trailing blank row.
        If Not Grid.Rows.Count > 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        AccionCuentasContables = 3

        ' Same row lookup as in cmdModificar_Click; only the resulting control state differs, with
        ' all fields locked for viewing.
        Id_Empresa = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColId_Empresa").Value.ToString
        Id_Cuenta = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColId_CuentaCtb").Value.ToString

        If TraerDatosCuentaContable(Id_Empresa, Id_Cuenta) = True Then
            DesActivaControles()
            ActivaOpciones()
            DesActivaAcciones()

            SSTab.SelectedTab = TabCaptura

            Me.Text = " Consultando Cuenta Contable "
        Else
            MsgBox("La Cuenta Seleccionada No Se Localizo, Refresca Los Datos e Intenta de Nuevo", MsgBoxStyle.Critical, "Cuenta no Localizada")
        End If

    End Sub

    Private Sub cmdEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEliminar.Click

        ' Same count check as modify, so the trailing blank row alone passes it and then fails in
        ' TraerDatosCuentaContable.
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        AccionCuentasContables = 4

        Id_Empresa = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColId_Empresa").Value.ToString
        Id_Cuenta = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColId_CuentaCtb").Value.ToString

        If TraerDatosCuentaContable(Id_Empresa, Id_Cuenta) = True Then
            DesActivaControles()
            ActivaOpciones()
            DesActivaAcciones()

            SSTab.SelectedTab = TabCaptura

            Me.Text = " Eliminar Cuenta Contable "
        Else
            MsgBox("La Cuenta Seleccionada No Se Localizo, Refresca Los Datos e Intenta de Nuevo", MsgBoxStyle.Critical, "Cuenta no Localizada")
        End If

    End Sub

    ''' <summary>
    ''' Builds the filtered list query; each optional condition is added only when its filter has a
    ''' value, and AsignaParametrosConsulta must supply every parameter named here.
    ''' </summary>
    Private Function EstableceSql() As String

        Dim sql2 As String
        Dim sql As String = ""

        sql += " Select "
        sql += " Id_Empresa,   "
        sql += " id_cuentaCtb, "
        sql += " id_mayor,     "
        sql += " id_sucursal,  "
        sql += " Tipo,         "
        sql += " SubTipo,      "
        sql += " TipoCuenta,   "
        sql += " Orden,        "
        sql += " nombre,       "
        sql += " nivel,        "
        sql += " Naturaleza,   "
        sql += " CodigoSAT,    "
        sql += " afectable,    "
        sql += " Clave1,       "
        sql += " Clave2,       "
        sql += " Clave3,       "
        sql += " Clave4,       "
        sql += " Clave5,       "
        sql += " Externa,      "
        sql += " Baja,         "
        sql += " Observaciones,    "
        sql += " Estatus,          "
        sql += " Fum,              "
        sql += " id_Usuario,       "
        sql += " Estatus           "
        sql += " From Cuentasctb   "
        sql += " Where id_CuentaCtb        "
        ' One fixed account code is always left out of the list.
        sql += " <> 'XXXX.XX.XXX.XXXX'     "
        ' The company value is bound by AsignaParametrosConsulta from the main window's company
        ' list, not from this form's company box.
        sql += " And Id_empresa = @Id_Empresa "

        'Verifica La Opcion BAJA
        If Not (Trim(CboBajaConsulta.Text) = "TODAS" Or Trim(CboBajaConsulta.Text) = "TODOS") Then
            If Len(Trim(CboBajaConsulta.Text)) >= 1 Then
                sql += " And Baja = @Baja               "
            End If
        End If

        'Verifica La Opcion de NATURALEZA
        If Not (Trim(CboNaturalezaConsulta.Text) = "TODAS" Or Trim(CboNaturalezaConsulta.Text) = "TODOS") Then
            If Len(Trim(CboNaturalezaConsulta.Text)) >= 1 Then
                sql += " And Naturaleza = @Naturaleza"
            End If
        End If

        'Verifica La Opcion de Nivel
        If Len(Trim(CboNivelConsulta.Text)) > 0 Then
            ' Keeps accounts at the chosen level or above; for example 2 lists the major accounts
            ' and their first-level subaccounts.
            sql += " And Nivel <= @Nivel    "
        End If

        'Verifica La Opcion de Numero de Cuenta
        If Len(Trim(txtFiltroCuenta.Text)) > 0 Then
            ' Substring match; for example 01 matches 1010.01 and also 2010.001.
            sql += " And id_cuentactb like ('%' + @FiltroCuenta + '%')  "
        End If

        'Verifica La Opcion de Nombre de Cuenta
        If Len(Trim(txtFiltroNombre.Text)) > 0 Then
            ' Substring match on the name, built the same way as the code filter.
            sql += " And Nombre like ('%' + @FiltroNombre + '%')  "
        End If

        'Verifica La Opcion de Mayores
        If chkMayor.Checked = True Then
            ' Major accounts are the rows whose own code equals their id_mayor.
            sql += " And id_cuentactb = id_mayor                           "
        End If

        ' Sorting by major account and then by code keeps each account right after its parents,
        ' for example 1010, 1010.01, 1010.01.001.
        sql += " Order By id_Empresa Asc, id_mayor Asc, id_CuentaCtb Asc   "

        Return sql

    End Function

    ''' <summary>
    ''' All six parameters are bound on every call even when EstableceSql does not reference them,
    ''' so the names here and in EstableceSql must stay in step.
    ''' </summary>
    Private Sub AsignaParametrosConsulta(ByVal cmdTmp As SqlClient.SqlCommand)

        cmdTmp.Parameters.AddWithValue("@Id_Empresa", Trim(MdiPrincipal.CboEmpresas.Text))
        cmdTmp.Parameters.AddWithValue("@Baja", Trim(CboBajaConsulta.Text))
        cmdTmp.Parameters.AddWithValue("@Naturaleza", Trim(CboNaturalezaConsulta.Text))
        cmdTmp.Parameters.AddWithValue("@Nivel", Trim(CboNivelConsulta.Text))
        cmdTmp.Parameters.AddWithValue("@FiltroCuenta", Trim(txtFiltroCuenta.Text))
        cmdTmp.Parameters.AddWithValue("@FiltroNombre", Trim(txtFiltroNombre.Text))

    End Sub

    ''' <summary>
    ''' Reloads the grid from EstableceSql; on any error the handler at MError restores the cursor,
    ''' closes the reader and shows the message.
    ''' </summary>
    Private Sub RellenaGrid()

        On Error GoTo MError

        Dim sSql As String = EstableceSql()

        Dim cmdTmp As New SqlClient.SqlCommand(sSql, Glb_cnnServer)
        AsignaParametrosConsulta(cmdTmp)

        ' The reader holds the shared connection until it is closed below, so no other command may
        ' run on Glb_cnnServer inside the loop.
        Dim drdTmp As SqlClient.SqlDataReader = cmdTmp.ExecuteReader

        Dim i As Integer

        Me.Cursor = Cursors.WaitCursor

        ' Clearing first means a failed query leaves the grid empty instead of mixing old and new
        ' rows.
        Grid.Rows.Clear()

        Barra.Value = 0

        If drdTmp.HasRows = True Then
            Do While drdTmp.Read

                ' Values are passed by position, so their order must match the grid's column
                ' order; the date is formatted as day/month/year with time.
                Grid.Rows.Add(Trim(drdTmp("id_Empresa")), Trim(drdTmp("id_Sucursal")), Trim(drdTmp("id_CuentaCtb")), Trim(drdTmp("Nombre")), _
                                Trim(drdTmp("Nivel")), Trim(drdTmp("id_Mayor")), Trim(drdTmp("Baja")), Trim(drdTmp("TipoCuenta")), Trim(drdTmp("Naturaleza")), _
                                Trim(drdTmp("Afectable")), Trim(drdTmp("Externa")), Trim(drdTmp("Estatus")), Format(drdTmp("Fum"), "dd/MM/yyyy HH:mm:ss"), Trim(drdTmp("id_Usuario")))

                ' The Value is set before Maximum is raised to one above the count, so Value never
                ' exceeds Maximum; after the third row Value is 3 and Maximum 4.
                i = i + 1
                Barra.Value = i
                Barra.Maximum = i + 1

            Loop
        End If

        drdTmp.Close()

        drdTmp = Nothing

        ' Filling the bar marks the load as finished, also when no rows came back.
        Barra.Value = Barra.Maximum

        ' The title shows the number of accounts read, which excludes the blank row added next.
        Me.Text = " ( " & i & " ) Cuentas Contables Encontradas"

        Me.Cursor = Cursors.Default

        ' A yellow blank row always closes the list, which is why the edit and delete handlers see
        ' at least one row after a refresh.
        Grid.Rows.Add("", "", "", "", "", "", "", "", "", "", "", "", "")

        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow


        Exit Sub

' drdTmp is still Nothing when the failure came before or during ExecuteReader, hence the check
' before closing.
MError:

        Me.Cursor = Cursors.Default

        If drdTmp IsNot Nothing Then drdTmp.Close()
        drdTmp = Nothing

        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGrid )")

    End Sub

    ''' <summary>
    ''' Fills the capture tab from one account. It returns False when the company and code match no
    ''' row, or when reading the row fails. A failing query still raises into the calling click
    ''' handler.
    ''' </summary>
    Function TraerDatosCuentaContable(ByVal id_Empresa As String, ByVal id_CuentaCtb As String) As Boolean

        Dim sSql As String
        Dim Resultado As Boolean

        sSql = ""

        sSql = ""
        sSql += " Select id_empresa,    "
        sSql += " id_cuentaCtb, "
        sSql += " id_mayor,     "
        sSql += " id_sucursal,  "
        sSql += " Tipo,         "
        sSql += " SubTipo,      "
        sSql += " TipoCuenta,   "
        sSql += " Orden,        "
        sSql += " nombre,       "
        sSql += " nivel,        "
        sSql += " Naturaleza,   "
        sSql += " afectable,    "
        sSql += " Clave1,       "
        sSql += " Clave2,       "
        sSql += " Clave3,       "
        sSql += " Clave4,       "
        sSql += " Clave5,       "
        sSql += " Externa,      "
        sSql += " Baja,         "
        sSql += " Observaciones,    "
        sSql += " Estatus,      "
        sSql += " Fum,          "
        sSql += " id_Usuario,   "
        sSql += " Estatus       "
        sSql += " From Cuentasctb   "
        sSql += " Where id_Empresa = @Id_Empresa  "
        sSql += " And id_cuentaCtb = @Id_CuentaCtb"

        Dim cmdTmp As New SqlClient.SqlCommand(sSql, Glb_cnnServer)
        cmdTmp.Parameters.AddWithValue("@Id_Empresa", Trim(id_Empresa))
        cmdTmp.Parameters.AddWithValue("@Id_CuentaCtb", Trim(id_CuentaCtb))

        Dim drdTmp As SqlClient.SqlDataReader = cmdTmp.ExecuteReader

        Resultado = False

        Try
        If drdTmp.HasRows = True Then
            drdTmp.Read()

            ' Each column is trimmed into its control; the clave2 column is shown in
            ' txtGrupoFiscal, and the insert and update write that box back to clave2.
            CmbEmpresa.Text = Trim(drdTmp("Id_Empresa"))
            CmbSucursal.Text = Trim(drdTmp("Id_Sucursal"))
            txtCuentaContable.Text = Trim(drdTmp("id_cuentactb"))
            txtIdMayor.Text = Trim(drdTmp("id_mayor"))
            cmbTipo.Text = Trim(drdTmp("tipo"))
            CmbSubTipo.Text = Trim(drdTmp("subtipo"))
            CmbTipoCuenta.Text = Trim(drdTmp("tipocuenta"))
            txtOrden.Text = Trim(drdTmp("orden"))
            txtNombre.Text = Trim(drdTmp("nombre"))
            CmbNivel.Text = Trim(drdTmp("nivel"))
            cmbNaturaleza.Text = Trim(drdTmp("naturaleza"))
            cmbBaja.Text = Trim(drdTmp("baja"))
            cmbAfectable.Text = Trim(drdTmp("afectable"))
            TxtClave1.Text = Trim(drdTmp("clave1"))
            txtGrupoFiscal.Text = Trim(drdTmp("clave2"))
            cmbExterna.Text = Trim(drdTmp("externa"))
            txtClave3.Text = Trim(drdTmp("clave3"))
            txtClave4.Text = Trim(drdTmp("clave4"))
            txtClave5.Text = Trim(drdTmp("clave5"))
            txtFum.Text = Format(drdTmp("fum"), "dd/MM/yyyy HH:mm:ss")
            txtUsuario.Text = drdTmp("id_usuario")

            Resultado = True

        End If

        Catch ex As Exception
            Resultado = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error ( TraerDatosCuentaContable )")
        Finally
            ' The reader is closed in every path, so the shared connection is free for the next
            ' command even after a read error.
            drdTmp.Close()
        End Try
        drdTmp = Nothing

        Return Resultado

    End Function

    ''' <summary>
    ''' Inserts the account from the capture fields inside the caller's transaction and then, when
    ''' needed, marks the parent as not afectable; False makes CmdAceptar_Click roll back both steps
    ''' together.
    ''' </summary>
    Private Function InsertaCuentaCtb(ByVal Transa As SqlClient.SqlTransaction) As Boolean

        Dim sSql As String

        On Error GoTo MError

        sSql = ""
        sSql += " Insert Into   "
        sSql += " CuentasCtb    "
        sSql += " (id_empresa,  "
        sSql += " id_cuentactb, "
        sSql += " id_mayor,     "
        sSql += " id_sucursal,  "
        sSql += " tipo,         "
        sSql += " subtipo,      "
        sSql += " tipocuenta,   "
        sSql += " orden,        "
        sSql += " nombre,       "
        sSql += " nivel,        "
        sSql += " naturaleza,   "
        sSql += " afectable,    "
        sSql += " baja,     "
        sSql += " clave1,   "
        sSql += " clave2,   "
        sSql += " externa,  "
        sSql += " clave3,   "
        sSql += " clave4,   "
        sSql += " clave5,   "
        sSql += " fum,      "
        sSql += " id_usuario )   "
        sSql += " Values        (   "
        sSql += " @Id_Empresa,       "
        sSql += " @Id_CuentaCtb,"
        sSql += " @Id_Mayor,       "
        sSql += " @Id_Sucursal,      "
        sSql += " @Tipo,          "
        sSql += " @SubTipo,       "
        sSql += " @TipoCuenta,    "
        sSql += " @Orden,         "
        sSql += " @Nombre,        "
        sSql += " @Nivel,         "
        sSql += " @Naturaleza,    "
        sSql += " @Afectable,     "
        sSql += " @Baja,          "
        sSql += " @Clave1,        "
        sSql += " @Clave2,   "
        sSql += " @Externa,       "
        sSql += " @Clave3,        "
        sSql += " @Clave4,        "
        sSql += " @Clave5,        "
        ' The modification date comes from the client clock as a literal in year/month/day order,
        ' not from a parameter.
        sSql += "'" & Format(Date.Now, "yyyy/MM/dd HH:mm:ss") & "',"
        sSql += " @Id_Usuario)"

        Dim cmdTmp As New SqlClient.SqlCommand(sSql, Glb_cnnServer, Transa)
        cmdTmp.Parameters.AddWithValue("@Id_Empresa", Trim(CmbEmpresa.Text))
        cmdTmp.Parameters.AddWithValue("@Id_CuentaCtb", Trim(txtCuentaContable.Text))
        cmdTmp.Parameters.AddWithValue("@Id_Mayor", Trim(txtIdMayor.Text))
        cmdTmp.Parameters.AddWithValue("@Id_Sucursal", Trim(CmbSucursal.Text))
        cmdTmp.Parameters.AddWithValue("@Tipo", Trim(cmbTipo.Text))
        cmdTmp.Parameters.AddWithValue("@SubTipo", Trim(CmbSubTipo.Text))
        cmdTmp.Parameters.AddWithValue("@TipoCuenta", Trim(CmbTipoCuenta.Text))
        cmdTmp.Parameters.AddWithValue("@Orden", Trim(txtOrden.Text))
        cmdTmp.Parameters.AddWithValue("@Nombre", Trim(txtNombre.Text))
        cmdTmp.Parameters.AddWithValue("@Nivel", Trim(CmbNivel.Text))
        cmdTmp.Parameters.AddWithValue("@Naturaleza", Trim(cmbNaturaleza.Text))
        cmdTmp.Parameters.AddWithValue("@Afectable", Trim(cmbAfectable.Text))
        cmdTmp.Parameters.AddWithValue("@Baja", Trim(cmbBaja.Text))
        cmdTmp.Parameters.AddWithValue("@Clave1", Trim(TxtClave1.Text))
        cmdTmp.Parameters.AddWithValue("@Clave2", Trim(txtGrupoFiscal.Text))
        cmdTmp.Parameters.AddWithValue("@Externa", Trim(cmbExterna.Text))
        cmdTmp.Parameters.AddWithValue("@Clave3", Trim(txtClave3.Text))
        cmdTmp.Parameters.AddWithValue("@Clave4", Trim(txtClave4.Text))
        cmdTmp.Parameters.AddWithValue("@Clave5", Trim(txtClave5.Text))
        cmdTmp.Parameters.AddWithValue("@Id_Usuario", Trim(Glb_Usuario))

        cmdTmp.ExecuteNonQuery()

        ' The parent is only touched when the typed code has a parent and AfecCtaAnt read an
        ' Afectable value other than NO; for example inserting 1010.01.001 under a parent 1010.01
        ' marked SI sets that parent to NO.
        If Not CtaPadre = "" Then
            ' CtaPadre, Afecta and CtaLoc come from the last txtCuentaContable_LostFocus, so they
            ' describe the code as it was when focus left the box.
            If Not Afecta = "NO" Then

                sSql = " Update CuentasCtb "
                sSql += " Set Afectable = 'NO' "
                sSql += " Where id_empresa  = @Id_Empresa "
                sSql += " And Id_cuentactb  = @CtaLoc"

                Dim cmdTmp51 As New SqlClient.SqlCommand(sSql, Glb_cnnServer, Transa)
                cmdTmp51.Parameters.AddWithValue("@Id_Empresa", Trim(CmbEmpresa.Text))
                cmdTmp51.Parameters.AddWithValue("@CtaLoc", CtaLoc)


                ' ExecuteNonQuery returns the number of rows changed; only a negative count ends
                ' the function with False, so updating zero parent rows still counts as success.
                If cmdTmp51.ExecuteNonQuery < 0 Then
                    InsertaCuentaCtb = False

                    MsgBox("Se detectó un error al Modificar la Afectación", MsgBoxStyle.Critical, "Error (Roll Back Efectuado)")

                    Exit Function

                End If

            End If
        End If

        ' Returning here skips the MError block, which only runs after a raised error.
        Return True

' Any error during the insert or the parent update returns False, and CmdAceptar_Click then rolls
' back the transaction.
MError:

        InsertaCuentaCtb = False

        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( InsertaCuentaCtb )")

    End Function

    ''' <summary>
    ''' Updates the account in the caller's transaction and, for a major account and on request,
    ''' copies its attributes to every subaccount; the WHERE clause binds the company and code
    ''' boxes, which CmdAceptar_Click also passes in as arguments.
    ''' </summary>
    Private Function ModificaCuentaCtb(ByVal Id_Empresa As String, ByVal Id_CuentaCtb As String, ByVal Transa As SqlClient.SqlTransaction) As Boolean

        Dim sSql, sSql2 As String
        Dim RegistrosAfectados As Integer
        Dim TmpAccionNiveles As Boolean
        Dim Resp1 As Integer

        On Error GoTo MError

        ' Starting from False means every early Exit Function reports failure and the caller rolls
        ' back.
        ModificaCuentaCtb = False

        ' An account is major when its code equals its own id_mayor; only then is the user asked
        ' whether to cascade the attributes.
        If Trim(Id_CuentaCtb) = Trim(txtIdMayor.Text) Then
            TmpAccionNiveles = False
            Resp1 = MsgBox("Esta modificando una cuenta contable de nivel mayor" & vbCr & "desea que los atributos de las SubCuentas Contables : " & vbCr & "(Tipo, Subtipo, TipoCuenta, Clave 1..5, Naturaleza, Externa y Baja) " & vbCr & "sean asignados a todas sus cuentas inferiores o SubCuentas?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Cambiar Toda la Estructura de Cuentas")
            If Resp1 = MsgBoxResult.Yes Then
                TmpAccionNiveles = True
            End If
        End If

        ' The name and the level are written only to this account; the cascade below leaves them
        ' out.
        sSql = ""
        sSql += " Update CuentasCtb Set "
        sSql += " id_Sucursal   = @Id_Sucursal,     "
        sSql += " tipo          = @Tipo,         "
        sSql += " subtipo       = @SubTipo,      "
        sSql += " tipocuenta    = @TipoCuenta,   "
        sSql += " orden         = @Orden,        "
        sSql += " nombre        = @Nombre,       "
        sSql += " nivel         = @Nivel,        "
        sSql += " baja          = @Baja,         "
        sSql += " naturaleza    = @Naturaleza,   "
        sSql += " clave1        = @Clave1,       "
        sSql += " clave2        = @Clave2,  "
        sSql += " externa       = @Externa,      "
        sSql += " clave3        = @Clave3,       "
        sSql += " clave4        = @Clave4,       "
        sSql += " clave5        = @Clave5,       "
        sSql += " fum           = '" & Format(Date.Now, "yyyy/MM/dd HH:mm:ss") & "',"
        sSql += " id_usuario    = @Id_Usuario"
        sSql += " Where Id_Empresa = @Id_Empresa"
        sSql += " And Id_Cuentactb = @Id_CuentaCtb"

        Dim cmdTmp As New SqlClient.SqlCommand(sSql, Glb_cnnServer, Transa)
        cmdTmp.Parameters.AddWithValue("@Id_Sucursal", Trim(CmbSucursal.Text))
        cmdTmp.Parameters.AddWithValue("@Tipo", Trim(cmbTipo.Text))
        cmdTmp.Parameters.AddWithValue("@SubTipo", Trim(CmbSubTipo.Text))
        cmdTmp.Parameters.AddWithValue("@TipoCuenta", Trim(CmbTipoCuenta.Text))
        cmdTmp.Parameters.AddWithValue("@Orden", Trim(txtOrden.Text))
        cmdTmp.Parameters.AddWithValue("@Nombre", Trim(txtNombre.Text))
        cmdTmp.Parameters.AddWithValue("@Nivel", Trim(CmbNivel.Text))
        cmdTmp.Parameters.AddWithValue("@Baja", Trim(cmbBaja.Text))
        cmdTmp.Parameters.AddWithValue("@Naturaleza", Trim(cmbNaturaleza.Text))
        cmdTmp.Parameters.AddWithValue("@Clave1", Trim(TxtClave1.Text))
        cmdTmp.Parameters.AddWithValue("@Clave2", Trim(txtGrupoFiscal.Text))
        cmdTmp.Parameters.AddWithValue("@Externa", Trim(cmbExterna.Text))
        cmdTmp.Parameters.AddWithValue("@Clave3", Trim(txtClave3.Text))
        cmdTmp.Parameters.AddWithValue("@Clave4", Trim(txtClave4.Text))
        cmdTmp.Parameters.AddWithValue("@Clave5", Trim(txtClave5.Text))
        cmdTmp.Parameters.AddWithValue("@Id_Usuario", Trim(Glb_Usuario))
        cmdTmp.Parameters.AddWithValue("@Id_Empresa", Trim(CmbEmpresa.Text))
        cmdTmp.Parameters.AddWithValue("@Id_CuentaCtb", Trim(txtCuentaContable.Text))

        RegistrosAfectados = cmdTmp.ExecuteNonQuery

        ' Zero rows means the account was not found by company and code, which is treated as a
        ' failure so the transaction is rolled back.
        If RegistrosAfectados <= 0 Then
            Me.Cursor = Cursors.Default

            ModificaCuentaCtb = False

            MsgBox("Se detectó un error al Actualizar Cuentas Contables", MsgBoxStyle.Critical, "Error ( Roll Back Efectuado )")
            Exit Function
        End If

        ' Reset to -1 so that, without a cascade, the final message reports a single modified
        ' account.
        RegistrosAfectados = -1

        If TmpAccionNiveles = True Then

            sSql = ""
            sSql += " Update CuentasCtb Set "
            sSql += " Id_Sucursal   = @Id_Sucursal,     "
            sSql += " Tipo          = @Tipo,         "
            sSql += " Subtipo       = @SubTipo,      "
            sSql += " Tipocuenta    = @TipoCuenta,   "
            sSql += " Orden         = @Orden,        "
            sSql += " Baja          = @Baja,         "
            sSql += " Naturaleza    = @Naturaleza,   "
            sSql += " Clave1        = @Clave1,       "
            sSql += " Clave2        = @Clave2,  "
            sSql += " Externa       = @Externa,      "
            sSql += " Clave3        = @Clave3,       "
            sSql += " Clave4        = @Clave4,       "
            sSql += " Clave5        = @Clave5,       "
            sSql += " Fum           = '" & Format(Date.Now, "yyyy/MM/dd HH:mm:ss") & "',"
            sSql += " Id_usuario    = @Id_Usuario"
            sSql += " Where Id_Empresa = @Id_Empresa        "
            ' Matches the account itself and every code that begins with it plus a dot; for 1010
            ' that covers 1010, 1010.01 and 1010.01.001 but not 10100.
            sSql += " And (Id_CuentaCtb = @Id_CuentaCtb Or Id_CuentaCtb Like @Id_CuentaCtb + '.%')"


            Dim cmdTmp2 As New SqlClient.SqlCommand(sSql, Glb_cnnServer, Transa)
            cmdTmp2.Parameters.AddWithValue("@Id_Sucursal", Trim(CmbSucursal.Text))
            cmdTmp2.Parameters.AddWithValue("@Tipo", Trim(cmbTipo.Text))
            cmdTmp2.Parameters.AddWithValue("@SubTipo", Trim(CmbSubTipo.Text))
            cmdTmp2.Parameters.AddWithValue("@TipoCuenta", Trim(CmbTipoCuenta.Text))
            cmdTmp2.Parameters.AddWithValue("@Orden", Trim(txtOrden.Text))
            cmdTmp2.Parameters.AddWithValue("@Baja", Trim(cmbBaja.Text))
            cmdTmp2.Parameters.AddWithValue("@Naturaleza", Trim(cmbNaturaleza.Text))
            cmdTmp2.Parameters.AddWithValue("@Clave1", Trim(TxtClave1.Text))
            cmdTmp2.Parameters.AddWithValue("@Clave2", Trim(txtGrupoFiscal.Text))
            cmdTmp2.Parameters.AddWithValue("@Externa", Trim(cmbExterna.Text))
            cmdTmp2.Parameters.AddWithValue("@Clave3", Trim(txtClave3.Text))
            cmdTmp2.Parameters.AddWithValue("@Clave4", Trim(txtClave4.Text))
            cmdTmp2.Parameters.AddWithValue("@Clave5", Trim(txtClave5.Text))
            cmdTmp2.Parameters.AddWithValue("@Id_Usuario", Trim(Glb_Usuario))
            cmdTmp2.Parameters.AddWithValue("@Id_Empresa", Trim(CmbEmpresa.Text))
            cmdTmp2.Parameters.AddWithValue("@Id_CuentaCtb", Trim(txtCuentaContable.Text))

            RegistrosAfectados = cmdTmp2.ExecuteNonQuery

            ' The function still returns False here, so the account update above is rolled back
            ' together with the cascade.
            If RegistrosAfectados <= 0 Then
                Me.Cursor = Cursors.Default

                MsgBox("Se detectó un error al Actualizar las SubCuentas Contables de la de mayor ", MsgBoxStyle.Critical, "Error (Roll Back Efectuado)")
                Exit Function
            End If

        End If

        Me.Cursor = Cursors.Default

        ' A count above 1 is only possible after the cascade, and the message reports how many
        ' accounts of the structure were changed.
        If RegistrosAfectados > 1 Then
            MsgBox("Cuenta '" & Trim(txtCuentaContable.Text) & "' ha sido modificada al igual que su estructura de " & RegistrosAfectados & " cuentas.", MsgBoxStyle.Information, "Modificación Realizada")
        Else
            MsgBox("Cuenta '" & Trim(txtCuentaContable.Text) & "' ha sido Modificada.", MsgBoxStyle.Information, "Modificación Realizada")
        End If

        Return True

MError:

        ModificaCuentaCtb = False

        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( ModificaCuentaCtb )")

    End Function

    ''' <summary>
    ''' Deletes one account outside any transaction; it returns True even when no row matched, and
    ''' only a raised error returns False.
    ''' </summary>
    Private Function EliminaCuentaCtb(ByVal Empresa As String, ByVal Id_CuentaCtb As String) As Boolean

        Dim sSql As String

        On Error GoTo MError

        sSql = ""
        sSql += " Delete CuentasCtb "
        sSql += " Where id_Empresa = @Id_Empresa        "
        sSql += " And Id_CuentaCtb = @Id_CuentaCtb   "


        Dim cmdTmp3 As New SqlClient.SqlCommand(sSql, Glb_cnnServer)
        cmdTmp3.Parameters.AddWithValue("@Id_Empresa", Trim(Empresa))
        cmdTmp3.Parameters.AddWithValue("@Id_CuentaCtb", Trim(Id_CuentaCtb))

        cmdTmp3.ExecuteNonQuery()

        Return True

MError:

        EliminaCuentaCtb = False

        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( EliminaCuentaCtb )")

    End Function

    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click

        ' The account code is mandatory for new and modify; view and delete work on an account
        ' already loaded.
        If (AccionCuentasContables = 1 Or AccionCuentasContables = 2) AndAlso (Len(Trim(txtCuentaContable.Text)) < 1) Then
            MsgBox("El Numero de Cuenta Contable es Obligatorio, Verifica ", MsgBoxStyle.Critical, "Falta Cuenta Contable")
            Exit Sub
        End If

        ' The branch is optional, but when filled it must exist for the chosen company.
        If Not Trim(CmbSucursal.Text) = "" Then

            If ExisteSucursal(CmbEmpresa.Text, CmbSucursal.Text) <= 0 Then
                MsgBox("La Sucursal Especificada no Existe, Verifica la Sucursal Seleccionada", MsgBoxStyle.Critical, "La Sucursal Seleccionada no Existe")
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor

        Select Case AccionCuentasContables
            Case 1  'Agrega Informacion
                Glb_cnnServer.Dispose()
                ' The insert and the parent's Afectable change share this transaction, so they are
                ' committed or rolled back together.
                Transa = Glb_cnnServer.BeginTransaction()

                ' A successful insert resets the form, returns to the query tab and reloads the
                ' grid so the new account shows.
                If InsertaCuentaCtb(Transa) Then
                    Me.Cursor = Cursors.Default
                    Transa.Commit()
                    MsgBox("La Cuenta Contable : " & Trim(txtCuentaContable.Text) & " Se Registro Correctamente", MsgBoxStyle.Information, "Cuenta Registrada")

                    Reset()
                    SSTab.SelectedTab = TabConsulta
                    ActivaAcciones()
                    DesActivaOpciones()

                    RellenaGrid()
                Else
                    Transa.Rollback()
                End If

            Case 2  'Modificar Informacion

                Glb_cnnServer.Dispose()

                ' The transaction is only opened after the user confirms; answering No leaves the
                ' capture tab as it is.
                If MsgBox("Modificar La Cuenta Contable : " & Trim(txtCuentaContable.Text) & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = MsgBoxResult.Yes Then
                    Transa = Glb_cnnServer.BeginTransaction()
                    If ModificaCuentaCtb(Trim(CmbEmpresa.Text), Trim(txtCuentaContable.Text), Transa) Then
                        Me.Cursor = Cursors.Default
                        Transa.Commit()
                        MsgBox("La Cuenta Contable Se Modifico Correctamente", MsgBoxStyle.Information, "Cuenta Modificada")

                        Reset()
                        SSTab.SelectedTab = TabConsulta
                        ActivaAcciones()
                        DesActivaOpciones()

                        RellenaGrid()
                    Else
                        Transa.Rollback()
                    End If

                End If

            Case 3  'Consulta Informacion
                Me.Cursor = Cursors.Default

                Reset()
                SSTab.SelectedTab = TabConsulta
                ActivaAcciones()
                DesActivaOpciones()

            Case 4  'Elimina Informacion
                If MsgBox("Deseas Eliminar la Cuenta Contable : " & Trim(txtCuentaContable.Text) & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = MsgBoxResult.Yes Then
                    ' Deletion needs both checks to return 0; a non-zero result from either one
                    ' shows the same message about pólizas and nothing is deleted.
                    If (CuentaContableSePuedeEliminar(Trim(CmbEmpresa.Text), Trim(txtCuentaContable.Text)) = 0) And (TieneSubCuentas(Trim(txtCuentaContable.Text), Trim(CmbEmpresa.Text), Trim(CmbNivel.Text)) = 0) Then
                        ' The form and grid are only refreshed after a successful delete; on
                        ' failure EliminaCuentaCtb already showed the error.
                        If EliminaCuentaCtb(Trim(CmbEmpresa.Text), Trim(txtCuentaContable.Text)) = True Then
                            Me.Cursor = Cursors.Default
                            MsgBox("La Cuenta Contable : " & Trim(txtCuentaContable.Text) & " Se Elimino Correctamente", MsgBoxStyle.Information, "Cuenta Eliminada")

                            Reset()
                            SSTab.SelectedTab = TabConsulta
                            ActivaAcciones()
                            DesActivaOpciones()

                            RellenaGrid()
                        End If
                    Else
                        MsgBox("La Cuenta : " & Trim(txtCuentaContable.Text) & " Tiene polizas no se puede eliminar", MsgBoxStyle.Critical, "Cuenta no Eliminable")
                    End If
                End If

            Case Else

        End Select

        ' Every path ends with the normal cursor and the catalog title, also when the user
        ' declined a confirmation.
        Me.Cursor = Cursors.Default

        Me.Text = " Catalogo de Cuentas Contables "

    End Sub

    Private Sub CmdCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancela.Click

        Select Case AccionCuentasContables

            ' All listed codes reset the form with a cancellation notice; code 3 only viewed data
            ' and resets without a message.
            Case 1, 2, 4, 5, 6, 7

                MsgBox("Accion Cancelada", MsgBoxStyle.Exclamation, "Cancelar")

                Reset()
                SSTab.SelectedTab = TabConsulta
                ActivaAcciones()
                DesActivaOpciones()

            Case 3
                Reset()
                SSTab.SelectedTab = TabConsulta
                ActivaAcciones()
                DesActivaOpciones()

            Case Else

        End Select

        Me.Text = " Catalogo de Cuentas Contables "

    End Sub

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Builds the report from the grid's current filters and shows it in a report window; nothing
    ''' opens when the user declines or when the query returns no rows.
    ''' </summary>
    Private Sub BtnReporte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReporte.Click

        If MsgBox("Deseas Generar El Reporte de Cuentas de la Empresa : " & Trim(Glb_Id_Empresa), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Generar Reporte de Cuentas Contables") = MsgBoxResult.Yes Then
            If GeneraReporteCuentas() = True Then
                Dim rpt As New FrmReporte

                NombreReporteCrystal = "rptCuentasCtb.rpt"

                ' The report file path is the global report folder, then the application title as
                ' a subfolder, then the file name.
                Reporte.Load(GlbRutaAccesoReportes + "\" + My.Application.Info.Title + "\" + NombreReporteCrystal)

                ' The company name becomes a quoted formula string, with each single quote doubled
                ' so a name containing one stays a valid literal.
                Reporte.DataDefinition.FormulaFields("Empresa").Text = "'" & Replace(Trim(TraerNombreEmpresa(Glb_Id_Empresa)), "'", "''") & "'"

                Reporte.SetDataSource(DtCuentas)

                rpt.Text = "Reporte De Marcas de Articulos"

                rpt.Visor.ReportSource = Reporte
                rpt.WindowState = FormWindowState.Maximized

                rpt.Show()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Refills DtCuentas with the same query and parameters as the grid, so the report lists the
    ''' same accounts; it returns True only when at least one row was read.
    ''' </summary>
    Private Function GeneraReporteCuentas() As Boolean

        Dim cmdTmp As SqlClient.SqlCommand
        Dim drdTmp As SqlClient.SqlDataReader
        Dim sSql As String

        On Error GoTo MError

        sSql = EstableceSql()

        GeneraReporteCuentas = False

        cmdTmp = New SqlClient.SqlCommand(sSql, Glb_cnnServer)
        AsignaParametrosConsulta(cmdTmp)

        drdTmp = cmdTmp.ExecuteReader

        Me.Cursor = Cursors.WaitCursor

        ' Clearing first keeps rows from an earlier report out of this one.
        DtCuentas.Rows.Clear()

        If drdTmp.HasRows = True Then

            Do While drdTmp.Read

                RowTemp = DtCuentas.NewRow

                RowTemp("id_empresa") = Trim(drdTmp("id_empresa"))
                RowTemp("id_mayor") = Trim(drdTmp("id_mayor"))
                RowTemp("id_cuentaCtb") = Trim(drdTmp("id_CuentaCtb"))
                ' CodigoSAT is read for the report only; the grid does not show it.
                RowTemp("CodigoSAT") = Trim(drdTmp("CodigoSAT"))
                RowTemp("Nombre") = Trim(drdTmp("Nombre"))
                RowTemp("Nivel") = Trim(drdTmp("Nivel"))
                RowTemp("Naturaleza") = Trim(drdTmp("Naturaleza"))
                RowTemp("Afectable") = Trim(drdTmp("Afectable"))

                DtCuentas.Rows.Add(RowTemp)

            Loop

            GeneraReporteCuentas = True

        End If

        Me.Cursor = Cursors.Default
        drdTmp.Close()
        drdTmp = Nothing

        Exit Function

MError:

        If drdTmp IsNot Nothing Then drdTmp.Close()
        drdTmp = Nothing
        Me.Cursor = Cursors.Default
        GeneraReporteCuentas = False

        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( GeneraReporteCuentas )")

    End Function

    Private Sub BtnExporta_a_Excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExporta_a_Excel.Click
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exportar a Excel") = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            ' Exports what the grid currently shows, including the trailing blank row.
            Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub BtnCatalogoAlSat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCatalogoAlSat.Click
        frmCrearCatalogoXml.ShowDialog()
    End Sub

    Private Sub txtCuentaContable_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCuentaContable.GotFocus
        pubResalta(txtCuentaContable)
    End Sub

    ''' <summary>
    ''' Runs only while creating an account: it derives major account, level and parent from the
    ''' typed code, copies attributes from the major account, checks that the parent exists and that
    ''' the code is new, and records the parent state that InsertaCuentaCtb later uses.
    ''' </summary>
    Private Sub txtCuentaContable_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCuentaContable.LostFocus

        Dim drdTmp, drdTmp2 As SqlClient.SqlDataReader
        Dim cmdTmp, cmdTmp2 As SqlClient.SqlCommand

        ' BtnCancelar is True while the pointer is over Cancel or Exit, so clicking them does not
        ' trigger the validation messages below when focus leaves this box.
        If BtnCancelar = True Then
            Exit Sub
        End If

        If AccionCuentasContables = 1 Then

            If Len(Trim(CmbEmpresa.Text)) = 0 Then
                MsgBox("El campo de Empresa no puede estar vacío.", MsgBoxStyle.Information, "Selecciona la Empresa")
                CmbEmpresa.Focus()
                Exit Sub
            End If

            If Len(Trim(txtCuentaContable.Text)) = 0 Then
                MsgBox("El campo no puede estar vacío.", MsgBoxStyle.Information, "Cuenta")
                txtCuentaContable.Focus()
                Exit Sub
            End If

            'Verificamos si la cuenta contable tiene de MAYOR
            Afectacion(CmbEmpresa.Text, txtCuentaContable.Text, Mayor, Niveles, CtaPadre, Afectable)

            ' With a company and a code present Afectacion always returns at least 1 level, so
            ' this block runs for every non-empty code.
            If Niveles > 0 Then

                CmbNivel.Text = Niveles
                txtIdMayor.Text = Mayor
                ' Since Afectacion returns True whenever it found a level, a new account is always
                ' proposed as afectable.
                If Afectable = True Then
                    cmbAfectable.Text = "SI"
                    Glb_Afectable = "SI"
                End If

                ' The major part before the first dot may have at most 6 characters; for example
                ' 1234567.01 is rejected.
                If Len(Trim(Mayor)) > 6 Then
                    MsgBox("Se excede la Longitud de la Cuenta de Mayor.", MsgBoxStyle.Information, "Id_Mayor")
                    txtCuentaContable.Focus()
                    Exit Sub
                End If

                Dim sql As String = ""

                sql += " Select        "
                sql += " Id_empresa,   "
                sql += " Id_mayor,     "
                sql += " Naturaleza,   "
                sql += " Externa,      "
                sql += " Tipo,         "
                sql += " Subtipo,      "
                sql += " TipoCuenta,   "
                sql += " Orden,        "
                sql += " clave2        "
                sql += " From CuentasCtb "
                sql += " Where Id_Empresa  = @Id_Empresa "
                ' Finds accounts that already belong to the major account of the typed code.
                sql += " And Id_mayor      = @Id_Mayor"

                cmdTmp2 = New SqlClient.SqlCommand(sql, Glb_cnnServer)
                cmdTmp2.Parameters.AddWithValue("@Id_Empresa", Trim(CmbEmpresa.Text))
                cmdTmp2.Parameters.AddWithValue("@Id_Mayor", Mayor)
                drdTmp2 = cmdTmp2.ExecuteReader

                If drdTmp2.HasRows = True Then

                    ' A code without a dot is itself a major account, so finding rows for it means
                    ' that major account already exists.
                    If CtaPadre = "" Then 'sólo el SP incluye la cuenta mayor sin punto(.) inicia dando de Alta la cuenta de mayor
                        MsgBox("La Cuenta " & Mayor & " de Mayor ya Existe", MsgBoxStyle.Information, "Id_Mayor")
                        drdTmp2.Close()
                        drdTmp2 = Nothing
                        txtCuentaContable.Focus()
                        Exit Sub
                    End If

                    ' Attributes are copied from the first row the query returns for that major
                    ' account.
                    drdTmp2.Read()
                    'jalar datos de la cuenta mayor 
                    cmbNaturaleza.Text = Trim(drdTmp2("naturaleza"))
                    cmbExterna.Text = Trim(drdTmp2("externa"))
                    cmbTipo.Text = Trim(drdTmp2("tipo"))
                    CmbTipoCuenta.Text = Trim(drdTmp2("tipocuenta"))
                    CmbSubTipo.Text = Trim(drdTmp2("subtipo"))
                    txtGrupoFiscal.Text = Trim(drdTmp2("clave2"))
                    txtOrden.Text = Trim(drdTmp2("orden"))

                    drdTmp2.Close()
                    drdTmp2 = Nothing

                    sql = ""
                    sql += " Select            "
                    sql += " id_empresa,       "
                    sql += " id_cuentactb,     "
                    sql += " Afectable         "
                    sql += " From CuentasCtb   "
                    sql += " Where Id_empresa = @Id_Empresa "
                    sql += " And Id_cuentactb = @CtaPadre          "

                    cmdTmp = New SqlClient.SqlCommand(sql, Glb_cnnServer)
                    cmdTmp.Parameters.AddWithValue("@Id_Empresa", CmbEmpresa.Text)
                    cmdTmp.Parameters.AddWithValue("@CtaPadre", CtaPadre)
                    drdTmp = cmdTmp.ExecuteReader

                    ' The parent, meaning the code up to the last dot, must already exist; for
                    ' 1010.01.001 that is 1010.01.
                    If drdTmp.HasRows = True Then

                        'validamos u modificamos la afectabilidad de la cuentaPadre

                        AfecCtaAnt()
                        drdTmp.Close()
                        drdTmp = Nothing

                        'validamos que no este repetida la cuenta de nivel superior
                        If ExisteCuentaCtb(Trim(CmbEmpresa.Text), Trim(txtCuentaContable.Text)) >= 1 Then
                            MsgBox("La Cuenta Contable : " & Trim(txtCuentaContable.Text) & " ya Existe.", MsgBoxStyle.Information, "La Cuenta Contable ya Existe")
                            txtCuentaContable.Focus()
                            Exit Sub
                        End If

                    Else

                        drdTmp.Close()
                        drdTmp = Nothing

                        MsgBox("La Cuenta del Nivel Superior " & CtaPadre & " No existe, Realize la Alta de dicha Cuenta.")
                        txtCuentaContable.Focus()
                        Exit Sub

                    End If

                Else

                    ' With no rows for the major account, a code with dots is rejected because its
                    ' major is missing, while a code without dots is a new major account and
                    ' passes without a message.
                    If SP <> 0 Then 'si no hay registros lo de abajo entra sólo si existe un punto después del código.
                        MsgBox("La Cuenta de Mayor " & Mayor & " No existe, Realice la Alta de Dicha Cuenta.")
                        txtCuentaContable.Focus()
                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Splits a code on its dots into the major account, the parent and the level, returning them
    ''' through the ByRef arguments and setting the SP field. Example: 1010.01.001 has dots at
    ''' positions 5 and 8, so Mayor is 1010, CtaPadre is 1010.01, SP is 2 and Niveles 3; for 1010
    ''' Mayor is 1010, CtaPadre is empty, SP 0 and Niveles 1.
    ''' </summary>
    Private Sub Afectacion(ByVal Id_Empresa As String, ByVal Id_CuentaCtb As String, ByRef Mayor As String, ByRef Niveles As Integer, ByRef CtaPadre As String, ByRef Afectable As Boolean)
        'La función trabaja con el código y analiza si este debe o no ser afectable, también desglosa las partes que conforman la cuenta, 
        Dim i, SPx, Spi, Spu, SpTot As Integer

        i = 0
        SPx = 0
        Spi = 0
        Spu = 0
        Niveles = 0
        CtaPadre = ""
        Afectable = False
        SpTot = 0

        ' With an empty company or code, Niveles, CtaPadre and Afectable stay at their reset
        ' values while Mayor and SP keep whatever they held before.
        If Not Id_Empresa = "" And Not Id_CuentaCtb = "" Then

            'analizamos que no tenga algún punto, saca la mayor 
            For i = 1 To Len(Id_CuentaCtb)
                If Mid(Id_CuentaCtb, i, 1) = "." Then
                    SpTot += 1
                    If Spi = 0 Then
                        Spi = i             'Posición del primer punto en el código de la cuenta a analizar
                    End If
                    SPx = i             'Posición del último punto en el código de la cuenta a analizar
                End If
            Next

            If Spi > 0 Then
                ' Mayor is the text before the first dot, or the whole code when there is no dot.
                Mayor = Mid(Id_CuentaCtb, 1, Spi - 1)
            Else
                Mayor = Id_CuentaCtb
            End If

            If SPx > 0 Then
                CtaPadre = Mid(Id_CuentaCtb, 1, SPx - 1)
            End If

            If SpTot = 0 Then
                SP = 0
            Else
                SP = SpTot
            End If

            'numero de niveles de la cuenta a analizar.
            Niveles = SpTot + 1

            ' Niveles is at least 1 at this point, so Afectable always ends True here.
            If Niveles > 0 Then
                Afectable = True
            End If

        End If


    End Sub

    ''' <summary>
    ''' Reads the Afectable flag and the code of the parent in CtaPadre into Afecta and CtaLoc; when
    ''' the parent is not found CtaLoc still becomes CtaPadre and Afecta keeps its earlier value.
    ''' </summary>
    Private Sub AfecCtaAnt()

        Dim sql As String

        sql = ""
        sql += " Select Afectable,     "
        sql += " id_Cuentactb          "
        sql += " From Cuentasctb       "
        sql += " Where Id_Empresa = @Id_Empresa "
        sql += " And Id_Cuentactb = @CtaPadre "
        sql += " Order By Id_CuentaCtb Desc "

        Dim cmdTmp As New SqlClient.SqlCommand(sql, Glb_cnnServer)
        cmdTmp.Parameters.AddWithValue("@Id_Empresa", Trim(CmbEmpresa.Text))
        cmdTmp.Parameters.AddWithValue("@CtaPadre", CtaPadre)

        Dim drdTmp As SqlClient.SqlDataReader = cmdTmp.ExecuteReader

        If drdTmp.HasRows = True Then
            drdTmp.Read()

            ' Afecta keeps the stored value as read; InsertaCuentaCtb only compares it against NO.
            Afecta = drdTmp("afectable") 'Verificamos si es afectable, para entonces volverlo NO_AFECTABLE
            CtaLoc = Trim(drdTmp("id_cuentactb"))
        Else
            CtaLoc = CtaPadre
        End If

        drdTmp.Close()

        drdTmp = Nothing

    End Sub

    ''' <summary>
    ''' Returns True only when the CtaLoc account has a non-zero December balance for the current
    ''' year, taken from the client clock; no row, a zero balance or an error all give False.
    ''' </summary>
    Private Function SaldosArriba() As Boolean

        Dim cmdTmp As SqlClient.SqlCommand
        Dim drdTmp As SqlClient.SqlDataReader
        Dim sSql As String

        On Error GoTo MError

        SaldosArriba = False

        sSql = ""
        sSql += " Select Saldo_dic "
        sSql += " From  Ctbsaldos "
        sSql += " Where id_empresa = @Id_Empresa "
        sSql += " And ejercicio    = '" & Year(Today) & "' "
        sSql += " And id_cuentactb = @CtaLoc"

        cmdTmp = New SqlClient.SqlCommand(sSql, Glb_cnnServer)
        cmdTmp.Parameters.AddWithValue("@Id_Empresa", Trim(CmbEmpresa.Text))
        cmdTmp.Parameters.AddWithValue("@CtaLoc", CtaLoc)

        drdTmp = cmdTmp.ExecuteReader

        If drdTmp.HasRows = True Then
            drdTmp.Read()

            If Valor(drdTmp("Saldo_Dic")) <> 0 Then
                SaldosArriba = True
            End If
        End If

        drdTmp.Close()


        drdTmp = Nothing

        Exit Function

MError:

        Me.Cursor = Cursors.Default

        If drdTmp IsNot Nothing Then drdTmp.Close()
        drdTmp = Nothing

        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( Error al Buscar Saldos de Arriba )")

    End Function

    ''' <summary>
    ''' Looks for an account that starts with CtaPadre and has the level in CmbNivel; when one is
    ''' found it deletes, within Transa, the row whose code is in txtCuentaContable and sets
    ''' MasNiveles, otherwise it sets CtaLoc to CtaPadre.
    ''' </summary>
    Private Sub BuscaNivCtas(ByVal Transa As SqlClient.SqlTransaction)

        'Sólo cuando se inserta una cuenta de menor nivel que la existente. se pone un nivel inferior al existente por ejemplo se existe la cuenta 1010.01 
        'si insertan la 1010.01.001 se analiza si existe la cuenta 1010.01.000 y en caso positivo es borrada..

        Dim sSql As String

        On Error GoTo MError

        MasNiveles = False

        sSql = ""
        sSql += " Select Afectable, "
        sSql += " Id_cuentactb      "
        sSql += " From CuentasCtb   "
        sSql += " Where Id_Empresa = @Id_Empresa    "
        sSql += " And Id_cuentactb Like @CtaPadre + '% '       "
        sSql += " And Nivel = @Nivel"
        sSql += " Order By Id_CuentaCtb Desc "

        Dim cmdTmp As New SqlClient.SqlCommand(sSql, Glb_cnnServer)
        cmdTmp.Parameters.AddWithValue("@Id_Empresa", Trim(CmbEmpresa.Text))
        cmdTmp.Parameters.AddWithValue("@CtaPadre", CtaPadre)
        cmdTmp.Parameters.AddWithValue("@Nivel", Trim(CmbNivel.Text))

        Dim drdTmp As SqlClient.SqlDataReader = cmdTmp.ExecuteReader

        If drdTmp.HasRows = True Then
            drdTmp.Read()

            sSql = ""
            sSql += " Delete CuentasCtb"
            sSql += " Where id_empresa = @Id_Empresa        "
            sSql += " And id_cuentactb = @Id_CuentaCtb "


            Dim cmdTmp5 As New SqlClient.SqlCommand(sSql, Glb_cnnServer, Transa)
            cmdTmp5.Parameters.AddWithValue("@Id_Empresa", Trim(CmbEmpresa.Text))
            cmdTmp5.Parameters.AddWithValue("@Id_CuentaCtb", Trim(txtCuentaContable.Text))


            ' On a negative count the transaction is rolled back here, and the reader opened above
            ' is left open on that path.
            If cmdTmp5.ExecuteNonQuery < 0 Then

                Transa.Rollback()
                Me.Cursor = Cursors.Default
                MsgBox("Se detectó un error al Actualizar Cuentas Contables", MsgBoxStyle.Information, "Error (Roll Back Efectuado)")

                Exit Sub
            End If

            MasNiveles = True
        Else
            CtaLoc = CtaPadre
        End If

        drdTmp.Close()

        drdTmp = Nothing

        Exit Sub

MError:

        Me.Cursor = Cursors.Default

        If drdTmp IsNot Nothing Then drdTmp.Close()
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( Error al Buscar Niveles de Cuentas )")

    End Sub

    ''' <summary>
    ''' Together with the MouseHover and MouseLeave handlers, this keeps BtnCancelar True only while
    ''' the pointer is over the Cancel button.
    ''' </summary>
    Private Sub CmdCancela_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCancela.MouseEnter
        BtnCancelar = True
    End Sub

    Private Sub CmdCancela_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCancela.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdCancela_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCancela.MouseLeave
        BtnCancelar = False
    End Sub

    ''' <summary>
    ''' The Exit button sets the same flag, so leaving the code box toward Exit skips validation
    ''' too.
    ''' </summary>
    Private Sub CmdSalir_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseEnter
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseLeave
        BtnCancelar = False
    End Sub

    ''' <summary>
    ''' The branch list is reloaded for the chosen company each time the company box loses focus,
    ''' using the global branch type for accounting.
    ''' </summary>
    Private Sub CmbEmpresa_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbEmpresa.LostFocus
        pubRellenarCboSucursales(CmbSucursal, False, Glb_TipoSucursales_Contabilidad)
    End Sub

End Class
