' Windows Forms screen for listing, creating, viewing, editing and closing monthly cash-flow
' budgets, each identified by a movement key and a fiscal year. RellenaGridGral fills the summary
' grid GridGral for the year in CboEjercicioConsulta. Choosing Modificar or Consultar on a row
' loads that budget's header through TraerDatosPresupuesto, which then fills the detail grid
' GridIngresosDet with twelve monthly amounts per concept through RellenaGrid. The field
' AccionPresupuestoFujo holds the current mode (0 idle, 1 new, 2 modify, 3 consult) and decides
' which controls are enabled, which tab is shown and whether detail cells can be typed into. In
' modify mode each finished cell edit is saved at once, per concept and month, through
' PresupuestoxConcepto.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Globalization.DateTimeFormatInfo
Imports System.Globalization.CultureInfo


Public Class eeff_PresupuestoFlujo
    Dim CodCliente As String
    Dim Contacto As Integer
    ''' <summary>
    ''' Current screen mode, set by the command buttons and read by ActivaControles, ResetTABS,
    ''' RellenaGrid, CmdAceptar_Click and the detail grid handlers; 0 idle, 1 new, 2 modify, 3
    ''' consult.
    ''' </summary>
    Dim AccionPresupuestoFujo As Integer
    ''' <summary>
    ''' One-shot permission flag for SStab_Selecting: ResetTABS sets it to 1 just before selecting a
    ''' tab, and the Selecting handler clears it, so only code-driven tab changes go through.
    ''' </summary>
    Dim iSelectTab As Integer

    Dim dFechaAltaDia As Integer
    Dim dFechaAltaMes As Integer
    Dim dFechaAltaAnio As Integer

    ''' <summary>
    ''' Key of the budget being worked on, taken from the selected GridGral row or from the insert
    ''' result; TraerDatosPresupuesto builds its query from this field. RellenaGrid's parameter of
    ''' the same name hides it inside that method.
    ''' </summary>
    Dim sMovimiento As String
    ''' <summary>
    ''' Status read for the selected budget; cmdModificar_Click only lets the edit go ahead when it
    ''' is "CAPTURA".
    ''' </summary>
    Dim sEstatusPresupuesto As String
    Dim iOpcEx1 As Integer

    'Detalle 
    Dim dtDetalleProyeccion As New DataTable("dtDetalleProyeccion")

    Dim sDocumentos() As String
    Dim PorProyectar As Double

    ''' <summary>
    ''' Adds the two columns of dtDetalleProyeccion; it runs once from the Load handler, and a
    ''' second call would throw because DataTable column names must be unique.
    ''' </summary>
    Public Sub CrearDtDetalleArticulos()
        dtDetalleProyeccion.Columns.Add("Cve_Documento", System.Type.GetType("System.String"))
        dtDetalleProyeccion.Columns.Add("FechaCompromiso", System.Type.GetType("System.DateTime"))

    End Sub
    ''' <summary>
    ''' Right-aligns the income and expense columns of the summary grid and tints the twelve month
    ''' columns of the detail grid LightSeaGreen as the read-only look; RellenaGrid switches them to
    ''' LightGreen when the grid becomes editable in modify mode.
    ''' </summary>
    Private Sub FormateaGrid()

        GridGral.Columns("ColIngresos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridGral.Columns("ColEgresos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        GridIngresosDet.Columns("Ene").DefaultCellStyle.BackColor = Color.LightSeaGreen
        GridIngresosDet.Columns("Feb").DefaultCellStyle.BackColor = Color.LightSeaGreen
        GridIngresosDet.Columns("Mar").DefaultCellStyle.BackColor = Color.LightSeaGreen
        GridIngresosDet.Columns("Abr").DefaultCellStyle.BackColor = Color.LightSeaGreen
        GridIngresosDet.Columns("May").DefaultCellStyle.BackColor = Color.LightSeaGreen
        GridIngresosDet.Columns("Jun").DefaultCellStyle.BackColor = Color.LightSeaGreen
        GridIngresosDet.Columns("Jul").DefaultCellStyle.BackColor = Color.LightSeaGreen
        GridIngresosDet.Columns("Ago").DefaultCellStyle.BackColor = Color.LightSeaGreen
        GridIngresosDet.Columns("Sep").DefaultCellStyle.BackColor = Color.LightSeaGreen
        GridIngresosDet.Columns("Oct").DefaultCellStyle.BackColor = Color.LightSeaGreen
        GridIngresosDet.Columns("Nov").DefaultCellStyle.BackColor = Color.LightSeaGreen
        GridIngresosDet.Columns("Dic").DefaultCellStyle.BackColor = Color.LightSeaGreen

        GridIngresosDet.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)

        GridGral.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)

    End Sub
    ''' <summary>
    ''' Applies action permissions to the four command buttons only when the global profile, trimmed
    ''' and upper-cased, equals "INCLUYENTE"; other profiles keep the buttons as designed.
    ''' </summary>
    Private Sub eeff_PresupuestoFlujo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        If VB.UCase(VB.Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then
            'evaluar Acciones de Formularios
            EvaluarAcciones(Me.Name, cmdNuevo, cmdModificar, cmdConsultar, cmdEliminar)
        End If

        AccionClientes = 0

        FormateaGrid()
        CrearDtDetalleArticulos()

        ' Defaults the query year to the current year. The summary grid is not loaded here, so it
        ' stays empty until Refrescar or Cancelar calls RellenaGridGral.
        CboEjercicioConsulta.Text = Now.Year
    End Sub
    ''' <summary>
    ''' Keeps the tab control 20 pixels shorter than the form; any error from the resize is ignored
    ''' by On Error Resume Next.
    ''' </summary>
    Private Sub frmReprogramacionPagos_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        SStab.Height = Me.Height - 20
    End Sub
    Private Sub ActivaAcciones()
    End Sub

    Private Sub ActivaOpciones()
    End Sub


    Private Sub DesActivaAcciones()
    End Sub
    Private Sub DesActivaOpciones()
    End Sub
    ''' <summary>
    ''' Clears the detail grid and locks it to programmatic editing; only RellenaGrid in mode 2
    ''' turns keyboard editing back on. It also zeroes the counters and defaults the period to
    ''' today, with the month as two digits, so March becomes "03".
    ''' </summary>
    Private Sub Reset()
        GridIngresosDet.EditMode = DataGridViewEditMode.EditProgrammatically
        GridIngresosDet.Rows.Clear()

        lblNumRegistro.Text = FormatCurrency(0, 2)
        lblSaldoTotal.Text = FormatCurrency(0, 2)

        Label23.Text = FormatCurrency(0, 2)
        CboMes.Text = Format(Date.Now.Date.Month, "00")
        CboEjercicio.Text = Now.Year

    End Sub
    Public Sub ActivaAccionesCreditos()
    End Sub
    Public Sub DesactivaAccionesCreditos()
    End Sub

    ''' <summary>
    ''' Loads the detail rows of one budget movement into GridIngresosDet. Each reader row becomes
    ''' one grid row: identifiers and texts first, then the twelve monthly amounts formatted to two
    ''' decimals. Rows are tinted by Tipo, the counter label shows how many were loaded, and in mode
    ''' 2 the month columns become editable. Any error jumps to L0, which closes the reader and
    ''' reports the message.
    ''' </summary>
    Private Sub RellenaGrid(ByVal sMovimiento As String)
        On Error GoTo L0
        Dim rs As SqlDataReader

        Dim dTotalIngreso As Double = 0
        Dim dTotalEgreso As Double = 0

        ' The progress bar is driven through fixed points (50, 0, 60, 80, then full) only as a
        ' busy indication; it does not track the real row count.
        Barra.Minimum = 0
        Barra.Maximum = 100

        Barra.Value = 50
        Cursor = Cursors.WaitCursor

        rs = CONTA_SPR_Flujo_MostrarPresupuestoDet(sMovimiento)


        Dim reg As Integer
        reg = 0

        GridIngresosDet.Rows.Clear()


        Barra.Value = 0
        If rs.HasRows Then
            While rs.Read
                Barra.Value = 60
                ' Values are added by position, so their order must match the designer's column
                ' order of GridIngresosDet: Movimiento, Id_Concepto, Concepto, Id_Grupo, Grupo,
                ' Tipo, then January through December.
                GridIngresosDet.Rows.Add(Trim(rs!Movimiento), rs!Id_Concepto, Trim(rs!Concepto), rs!Id_Grupo, Trim(rs!Grupo), Trim(rs!Tipo), FormatNumber(rs!Enero, 2), FormatNumber(rs!Febrero, 2), FormatNumber(rs!Marzo, 2), FormatNumber(rs!Abril, 2), FormatNumber(rs!Mayo, 2), FormatNumber(rs!Junio, 2), FormatNumber(rs!Julio, 2), FormatNumber(rs!Agosto, 2), FormatNumber(rs!Septiembre, 2), FormatNumber(rs!Octubre, 2), FormatNumber(rs!Noviembre, 2), FormatNumber(rs!Diciembre, 2))

                reg = reg + 1

                ' Tipo is trimmed and upper-cased before the test, so "i" or " I " both count as
                ' income; every other value is treated as an expense.
                If Trim(UCase(rs!Tipo)) = "I" Then
                    ' Adds the row's twelve months to the income total; a concept with 100 in
                    ' every month adds 1,200.
                    dTotalIngreso = dTotalIngreso + rs!Enero + rs!Febrero + rs!Marzo + rs!Abril + rs!Mayo + rs!Junio + rs!Julio + rs!Agosto + rs!Septiembre + rs!Octubre + rs!Noviembre + rs!Diciembre

                    ' Colors the Grupo cell so income rows (MintCream) and expense rows
                    ' (MistyRose) can be told apart at a glance.
                    GridIngresosDet.Rows(GridIngresosDet.Rows.Count - 1).Cells("Grupo").Style.BackColor = Color.MintCream
                Else
                    dTotalEgreso = dTotalEgreso + rs!Enero + rs!Febrero + rs!Marzo + rs!Abril + rs!Mayo + rs!Junio + rs!Julio + rs!Agosto + rs!Septiembre + rs!Octubre + rs!Noviembre + rs!Diciembre
                    GridIngresosDet.Rows(GridIngresosDet.Rows.Count - 1).Cells("Grupo").Style.BackColor = Color.MistyRose
                End If

                Barra.Value = 80
            End While


        End If


        Cursor = Cursors.Default
        Barra.Value = Barra.Maximum

        ' A digit count of -1 tells FormatNumber to use the regional default number of decimals.
        lblNumRegistro.Text = FormatNumber(reg, -1)


        Barra.Value = Barra.Maximum
        rs.Close()
        rs = Nothing

        ' Only modify mode opens the grid to keyboard editing and marks the month columns
        ' LightGreen; each edit then reaches GridIngresosDet_CellEndEdit, which saves it. Consult
        ' mode skips this, so its grid stays locked from Reset.
        If AccionPresupuestoFujo = 2 Then
            GridIngresosDet.EditMode = DataGridViewEditMode.EditOnKeystroke
            GridIngresosDet.Columns("Ene").DefaultCellStyle.BackColor = Color.LightGreen
            GridIngresosDet.Columns("Feb").DefaultCellStyle.BackColor = Color.LightGreen
            GridIngresosDet.Columns("Mar").DefaultCellStyle.BackColor = Color.LightGreen
            GridIngresosDet.Columns("Abr").DefaultCellStyle.BackColor = Color.LightGreen
            GridIngresosDet.Columns("May").DefaultCellStyle.BackColor = Color.LightGreen
            GridIngresosDet.Columns("Jun").DefaultCellStyle.BackColor = Color.LightGreen
            GridIngresosDet.Columns("Jul").DefaultCellStyle.BackColor = Color.LightGreen
            GridIngresosDet.Columns("Ago").DefaultCellStyle.BackColor = Color.LightGreen
            GridIngresosDet.Columns("Sep").DefaultCellStyle.BackColor = Color.LightGreen
            GridIngresosDet.Columns("Oct").DefaultCellStyle.BackColor = Color.LightGreen
            GridIngresosDet.Columns("Nov").DefaultCellStyle.BackColor = Color.LightGreen
            GridIngresosDet.Columns("Dic").DefaultCellStyle.BackColor = Color.LightGreen


        End If
        Exit Sub

L0:
        Cursor = Cursors.Default
        Barra.Value = Barra.Maximum

        If rs IsNot Nothing Then rs.Close()
        rs = Nothing

        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGrid )")

    End Sub
    ''' <summary>
    ''' Abandons the current mode: clears the form, reloads the summary list and returns to the
    ''' general tab. The mode must be set to 0 before ResetTABS, otherwise ResetTABS would keep the
    ''' detail tab selected.
    ''' </summary>
    Private Sub cmdCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancela.Click

        Dim OpcionActual As Integer = AccionPresupuestoFujo

        Reset()

        RellenaGridGral()

        ActivaAcciones()
        DesActivaOpciones()

        AccionPresupuestoFujo = 0

        ResetTABS()

    End Sub
    ''' <summary>
    ''' Selects the whole client code on entry so typing replaces it.
    ''' </summary>
    Private Sub TxtClienteConsulta_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtClienteConsulta.GotFocus
        TxtClienteConsulta.SelectionStart = 0
        TxtClienteConsulta.SelectionLength = Len(TxtClienteConsulta.Text)
    End Sub
    ''' <summary>
    ''' Looks up the typed client when the box is left and shows the name held in Glb_NombreCliente
    ''' afterwards; blank input skips the lookup and errors are ignored.
    ''' </summary>
    Private Sub TxtClienteConsulta_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtClienteConsulta.LostFocus
        On Error Resume Next
        If TxtClienteConsulta.Text.Trim.Length > 0 Then
            CLI_SP_TraerDatosxCliente(TxtClienteConsulta.Text)

            txtNombreClienteConsulta.Text = Glb_NombreCliente
        End If
    End Sub
    'Introducir Filtro de Nombre
    Private Sub TxtFiltroNombre_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFiltroNombre.GotFocus
        ' Selects all filter text on entry so typing replaces it.
        TxtFiltroNombre.SelectionStart = 0
        TxtFiltroNombre.SelectionLength = Len(TxtFiltroNombre.Text)
    End Sub
    ''' <summary>
    ''' Moves to the tab that matches the mode: modes 1 to 4 go to the detail tab, mode 0 to the
    ''' general tab, and any other value leaves the tab unchanged. iSelectTab is raised first
    ''' because SStab_Selecting cancels every selection without it.
    ''' </summary>
    Sub ResetTABS()
        If AccionPresupuestoFujo = 1 Or AccionPresupuestoFujo = 2 Or AccionPresupuestoFujo = 3 Or AccionPresupuestoFujo = 4 Then
            iSelectTab = 1
            SStab.SelectTab(TabDetalle)
        ElseIf AccionPresupuestoFujo = 0 Then
            iSelectTab = 1
            SStab.SelectTab(TabGeneral)
        End If

    End Sub
    'Exportar Datos A EXCEL
    Private Sub cmdExportarXLS2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExportarXLS2.Click

        Dim opc As Integer

        ' Exports the detail grid only after the user confirms; the wait cursor covers the export.
        opc = MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exportar a Excel")

        If opc = vbYes Then


            Cursor = Cursors.WaitCursor

            Exporta_a_Excel(GridIngresosDet)

            Cursor = Cursors.Default

        End If


    End Sub

    ''' <summary>
    ''' Blocks tab changes, including clicks on the tab headers, unless iSelectTab is 1; the flag is
    ''' then reset to 0 so exactly one change passes per ResetTABS call.
    ''' </summary>
    Private Sub SStab_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles SStab.Selecting

        If iSelectTab = 1 Then
            e.Cancel = False
            iSelectTab = 0
        Else
            e.Cancel = True
        End If
    End Sub
    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Enters new-budget mode: shows Aceptar and the carry-over checkbox, clears the form to the
    ''' current month and year and moves to the detail tab.
    ''' </summary>
    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click

        AccionPresupuestoFujo = 1

        DesActivaAcciones()
        ActivaOpciones()

        ActivaControles()

        Reset()
        ResetTABS()

    End Sub
    Private Sub cmdModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModificar.Click

        ' Needs at least one summary row, because the movement key is read from the row of the
        ' current cell.
        If GridGral.Rows.Count < 1 Then

            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub

        End If

        ' The mode is set to 2 before TraerDatosPresupuesto so that the RellenaGrid call inside it
        ' unlocks the grid; Reset must run before that load, since it locks the grid again.
        AccionPresupuestoFujo = 2

        Reset()


        sMovimiento = GridGral.Rows(GridGral.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString
        sEstatusPresupuesto = DameEstatusPresupuestoFlujo(sMovimiento)

        ' Only budgets still in "CAPTURA" status can be modified; others get an error message and
        ' their data is not loaded.
        If Trim(sEstatusPresupuesto) = "CAPTURA" Then
            If TraerDatosPresupuesto() = True Then

                DesActivaAcciones()
                ActivaOpciones()
                ActivaControles()
                ResetTABS()
                Me.Text = My.Application.Info.ProductName & " ( Modificar Registro de Presupuesto de Flujo)"

            Else

                MsgBox("El Registro de Presupuesto de Flujo Seleccionado No Se Localizo, Refresca Datos e Intenta de Nuevo", MsgBoxStyle.Critical, "Registro no Localizado")

            End If
        Else
            MsgBox("El Registro Seleccionado : " + Trim(sMovimiento) + " No Presenta un Estatus de Captura, no es Posible Modificarlo", MsgBoxStyle.Critical, "Estatus Incorrecto")
        End If

        Exit Sub

    End Sub
    ''' <summary>
    ''' Reads the header of the budget named by sMovimiento with a parameterized query and copies
    ''' its key, year and status label to the form. It returns True when at least one row matched,
    ''' and then loads the detail grid; it returns False when nothing matched or on any error, which
    ''' also shows the error text.
    ''' </summary>
    Public Function TraerDatosPresupuesto() As Boolean

        On Error GoTo L0

        Dim Sql As String
        Dim rs As SqlDataReader

        Dim comando As SqlClient.SqlCommand

        Dim cnn As SqlClient.SqlConnection

        Sql = ""
        Sql = Sql & "select movimiento,Ejercicio,estatus from eeff.FlujoPresupuesto "

        Sql = Sql & " Where "
        Sql = Sql & " Movimiento = @Movimiento"

        cnn = Conexiones.Glb_cnnServer()
        comando = New SqlClient.SqlCommand(Sql, cnn)
        ' A field that was never set is sent as an empty string rather than as null, so the query
        ' matches nothing and the function returns False.
        comando.Parameters.AddWithValue("@Movimiento", If(sMovimiento, ""))

        rs = comando.ExecuteReader

        TraerDatosPresupuesto = False

        If rs.HasRows Then
            While rs.Read

                txtMovimiento.Text = Trim(rs!Movimiento)
                ' If several rows matched, the values of the last one read stay on screen.
                CboEjercicio.Text = rs!Ejercicio

                ' The label changes only for "CAPTURA" or "ACTUALIZADO"; any other status leaves
                ' the text that was there before.
                If rs!Estatus = "CAPTURA" Then
                    lblEtiqueta.Text = "Registro de Presupuesto de Flujos Mensual en Proceso"
                ElseIf rs!Estatus = "ACTUALIZADO" Then
                    lblEtiqueta.Text = "Registro de Presupuesto de Flujos Mensual en Finalizado"

                End If

            End While

            TraerDatosPresupuesto = True

            iOpcEx1 = 1
            ' The detail is loaded with the trimmed key that was just placed in txtMovimiento.
            RellenaGrid(txtMovimiento.Text)

        End If

        rs.Close()
        rs = Nothing


        Exit Function
L0:

        If rs IsNot Nothing Then rs.Close()
        rs = Nothing

        TraerDatosPresupuesto = False


        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( TraerDatosPresupuesto)")

    End Function
    Sub TotalesProyeccionDet()
        Dim reg As Integer

        reg = dtDetalleProyeccion.Rows.Count


    End Sub
    ''' <summary>
    ''' Saves a new budget. In modes 1 and 2 it first demands a company, a year and a month; only
    ''' mode 1 then inserts, since ActivaControles hides this button in every other mode. On success
    ''' the form switches to mode 2 and opens the new budget's detail for editing.
    ''' </summary>
    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click

        If AccionPresupuestoFujo = 1 Or AccionPresupuestoFujo = 2 Then
            If Glb_Id_Empresa.Trim.Length <= 0 Then
                MsgBox("No es posible registrar una cotizacion sin haber especificado la Empresa, Favor de Verificar", MsgBoxStyle.Critical, "Empresa Incorrecta")
                Exit Sub
            End If

            If CboEjercicio.Text.Trim.Length <= 0 Then
                MsgBox("Debes especificar el Ejercicio del Inventario", MsgBoxStyle.Critical, "Ejercico de Registro de Proyeccion Cobranza")
                CboEjercicio.Focus()
                Exit Sub
            End If

            If CboMes.Text.Trim.Length <= 0 Then
                MsgBox("Debes especificar el Periodo del Inventario", MsgBoxStyle.Critical, "Periodo de Registro de Proyeccion Cobranza")
                CboMes.Focus()
                Exit Sub
            End If
        End If

        Dim Reg(5) As String

        Reg(0) = Glb_Id_Empresa.Trim
        Reg(1) = CboEjercicio.Text
        ' Assigning the Boolean to a String stores "True" or "False".
        Reg(2) = chkCargaPresupuestoAnterior.Checked

        Dim Respuesta(3) As String

        Select Case AccionPresupuestoFujo

            Case 1 'INSERTAR

                Respuesta = CONTA_SPR_Flujo_InsertaPresupuesto(Reg)

                ' The insert reports its result code in Respuesta(1), where 0 means success, and
                ' the new movement key in Respuesta(0).
                If Val(Respuesta(1)) = 0 Then

                    txtMovimiento.Text = Respuesta(0)
                    MsgBox("El Registro " & Trim(txtMovimiento.Text) & "   Ha Sido Dado De Alta Correctamente", MsgBoxStyle.Information, "Registro Presupuesto Mensual")

                    Cursor = Cursors.Default
                    sMovimiento = Trim(txtMovimiento.Text)
                    ' Switching to mode 2 before RellenaGrid makes the freshly created budget
                    ' editable at once, without reselecting it from the list.
                    AccionPresupuestoFujo = 2

                    RellenaGrid(sMovimiento)
                    ActivaAcciones()

                Else
                    MsgBox("El Registro de Presupuesto de Flujo no pudo registrarse Correctamente, verifique informacion e intente nuevamente ", MsgBoxStyle.Exclamation, "Registro Proyeccion Cobranza")
                End If

        End Select

    End Sub
    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGridGral()
    End Sub
    ''' <summary>
    ''' Enables Aceptar and Cancelar and sets field access by mode: new mode unlocks the year and
    ''' month and shows the carry-over option; every other mode hides Aceptar and the option, locks
    ''' the period and relabels Cancelar as "Regresar". gp1 is disabled in both cases.
    ''' </summary>
    Private Sub ActivaControles()

        CmdAceptar.Enabled = True
        CmdCancela.Enabled = True

        FrameConsultas.Enabled = True

        If AccionPresupuestoFujo = 1 Then
            gp1.Enabled = False
            CmdCancela.Text = "Cancelar"

            CmdAceptar.Visible = True
            chkCargaPresupuestoAnterior.Visible = True

            CboEjercicio.Enabled = True
            CboMes.Enabled = True

        Else
            gp1.Enabled = False
            CmdAceptar.Visible = False

            CboEjercicio.Enabled = False
            chkCargaPresupuestoAnterior.Visible = False
            CboMes.Enabled = False
            CmdCancela.Text = "Regresar"

        End If


    End Sub
    ''' <summary>
    ''' Lists the budget headers of the chosen year in GridGral, with 0 sent when the year box is
    ''' blank. Amounts are shown with four decimals. Errors close the reader and show the message.
    ''' </summary>
    Private Sub RellenaGridGral()
        On Error GoTo L0
        Dim rs As SqlDataReader

        Dim Ejercicio As Integer

        If CboEjercicioConsulta.Text.Trim.Length > 0 Then
            ' The text is converted implicitly, so a non-numeric year raises an error that lands
            ' in L0.
            Ejercicio = CboEjercicioConsulta.Text
        Else
            Ejercicio = 0
        End If

        Barra.Minimum = 0
        Barra.Maximum = 100

        Barra.Value = 50
        Cursor = Cursors.WaitCursor

        rs = CONTA_SPR_Flujo_MostrarPresupuesto(Ejercicio)


        Dim reg As Integer
        reg = 0

        GridGral.Rows.Clear()


        Barra.Value = 0
        If rs.HasRows Then
            While rs.Read
                Barra.Value = 60
                ' Column order must match GridGral: Movimiento, Ejercicio, Estatus, Ingresos,
                ' Egresos, Fum, Id_Usuario.
                GridGral.Rows.Add(Trim(rs!Movimiento), Trim(rs!Ejercicio), Trim(rs!Estatus), FormatNumber(rs!Ingresos, 4), FormatNumber(rs!Egresos, 4), rs!Fum, Trim(rs!Id_Usuario))

                reg = reg + 1

                Barra.Value = 80
            End While
        End If

        Cursor = Cursors.Default
        Barra.Value = Barra.Maximum

        Barra.Value = Barra.Maximum
        rs.Close()
        rs = Nothing
        Exit Sub

L0:
        Cursor = Cursors.Default
        Barra.Value = Barra.Maximum

        If rs IsNot Nothing Then rs.Close()
        rs = Nothing

        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGrid )")

    End Sub
    ''' <summary>
    ''' Opens the selected budget read-only: unlike cmdModificar_Click there is no status check, and
    ''' mode 3 keeps the grid locked because RellenaGrid only unlocks it in mode 2.
    ''' </summary>
    Private Sub cmdConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConsultar.Click

        If GridGral.Rows.Count < 1 Then

            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub

        End If

        AccionPresupuestoFujo = 3
        Reset()

        sMovimiento = GridGral.Rows(GridGral.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString
        If TraerDatosPresupuesto() = True Then

            DesActivaAcciones()
            ActivaOpciones()
            ActivaControles()
            ResetTABS()
            Me.Text = My.Application.Info.ProductName & " ( Consultar Registro de Presupuesto de Flujo)"

        Else

            MsgBox("El Registro de Proyeccion Cobranza Seleccionado No Se Localizo, Refresca Datos e Intenta de Nuevo", MsgBoxStyle.Critical, "Registro de Inventarios no Localizado")

        End If

    End Sub
    ''' <summary>
    ''' After confirmation, asks the server routine to update the selected movement and reloads the
    ''' list on success.
    ''' </summary>
    Private Sub cmdActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActualizar.Click

        Dim opc As Integer

        If GridGral.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        sMovimiento = GridGral.Rows(GridGral.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString

        opc = MsgBox("¿Deseas Actualizar el movimiento " & sMovimiento & " de Presupuesto Flujo ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Actualizar Registro")

        If opc = vbNo Then
            Cursor = Cursors.Default
            Exit Sub
        End If

        Dim cnn As SqlClient.SqlConnection = Conexiones.Glb_cnnServer
        cnn.Dispose()

        Dim Respuesta(1) As String

        Respuesta = CONTA_SPR_Flujo_ActualizaPresupuesto(sMovimiento.Trim)

        ' Here the result code comes back in Respuesta(0), with 0 as success, and the error text
        ' in Respuesta(1), which is the reverse of the insert call in CmdAceptar_Click.
        If Respuesta(0) = "0" Then
            MsgBox("Se ha Actualizado el movimiento " & sMovimiento & " de Presupuesto de Flujo satisfactoriamente ", MsgBoxStyle.Information, "Actualizar Registro")
            RellenaGridGral()
        Else
            MsgBox(Respuesta(1), MsgBoxStyle.Exclamation, "Error al Actualizar Movimiento")
        End If


    End Sub
    ''' <summary>
    ''' Sends the company and the selected movement key to CLI_SP_Rpt_ProyCob once the user
    ''' confirms.
    ''' </summary>
    Private Sub cmdExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExportar.Click
        Dim opc As Integer
        If GridGral.Rows.Count > 0 Then
            opc = MsgBox("Deseas exportar el registro seleccionado a Microsoft Excel", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exportar a Excel")

            If opc = vbYes Then

                Cursor = Cursors.WaitCursor

                CLI_SP_Rpt_ProyCob(Glb_Id_Empresa, GridGral.Rows(GridGral.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString)

                Cursor = Cursors.Default

            End If
        Else
            MsgBox("Debe Seleccionar un registro para poder Exportar infromación", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exportar a Excel")
        End If

    End Sub
    ''' <summary>
    ''' In modify mode, a click on a column named SEM1 to SEM5 (compared case-insensitively after
    ''' trimming) fills eeff_AplicaPresupuestoConcepto with the row's concept and its five amounts
    ''' formatted to two decimals, then shows it modally.
    ''' </summary>
    Private Sub GridDet_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridIngresosDet.CellClick

        Dim i As Integer
        Dim Ok As Boolean

        If GridIngresosDet.Rows.Count >= 1 AndAlso AccionPresupuestoFujo = 2 Then

            If GridIngresosDet.Columns(e.ColumnIndex).Name.ToUpper.Trim = "SEM1" Or GridIngresosDet.Columns(e.ColumnIndex).Name.ToUpper.Trim = "SEM2" Or GridIngresosDet.Columns(e.ColumnIndex).Name.ToUpper.Trim = "SEM3" Or GridIngresosDet.Columns(e.ColumnIndex).Name.ToUpper.Trim = "SEM4" Or GridIngresosDet.Columns(e.ColumnIndex).Name.ToUpper.Trim = "SEM5" Then

                eeff_AplicaPresupuestoConcepto.txtMovimiento.Text = txtMovimiento.Text
                eeff_AplicaPresupuestoConcepto.txtId_Concepto.Text = GridIngresosDet.Rows(GridIngresosDet.CurrentCell.RowIndex).Cells("Id_ConceptoCtb").Value
                eeff_AplicaPresupuestoConcepto.lblConcepto.Text = GridIngresosDet.Rows(GridIngresosDet.CurrentCell.RowIndex).Cells("ConceptoCtb").Value

                eeff_AplicaPresupuestoConcepto.txtPresupuesto1.Text = FormatNumber(GridIngresosDet.Rows(GridIngresosDet.CurrentCell.RowIndex).Cells("Sem1").Value, 2)
                eeff_AplicaPresupuestoConcepto.txtPresupuesto2.Text = FormatNumber(GridIngresosDet.Rows(GridIngresosDet.CurrentCell.RowIndex).Cells("Sem2").Value, 2)
                eeff_AplicaPresupuestoConcepto.txtPresupuesto3.Text = FormatNumber(GridIngresosDet.Rows(GridIngresosDet.CurrentCell.RowIndex).Cells("Sem3").Value, 2)
                eeff_AplicaPresupuestoConcepto.txtPresupuesto4.Text = FormatNumber(GridIngresosDet.Rows(GridIngresosDet.CurrentCell.RowIndex).Cells("Sem4").Value, 2)
                eeff_AplicaPresupuestoConcepto.txtPresupuesto5.Text = FormatNumber(GridIngresosDet.Rows(GridIngresosDet.CurrentCell.RowIndex).Cells("Sem5").Value, 2)

                eeff_AplicaPresupuestoConcepto.txtId_Concepto.Text = GridIngresosDet.Rows(GridIngresosDet.CurrentCell.RowIndex).Cells("Id_ConceptoCtb").Value
                eeff_AplicaPresupuestoConcepto.dtpFechaProyDoc.Value = Pub_Muestra_Fecha(Now.Date, 0)

                eeff_AplicaPresupuestoConcepto.ShowDialog()

                ' Reloads the detail after the dialog closes so any amounts it changed appear.
                RellenaGrid(Trim(txtMovimiento.Text))

            End If

        End If

    End Sub

    ''' <summary>
    ''' Saves one edited month cell: it reads the row's concept and group, forces the value to a
    ''' number, rewrites the cell with two decimals and passes the month index from NumMes(Columna)
    ''' to PresupuestoxConcepto.
    ''' </summary>
    Private Sub GridIngresosDet_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles GridIngresosDet.CellEndEdit

        Dim Id_Concepto As String
        Dim Id_Grupo As String
        Dim Presupuesto As Double
        Dim iMes As Integer

        Dim Columna As String
        Columna = GridIngresosDet.Columns(e.ColumnIndex).Name

        Fila = GridIngresosDet.CurrentCell.RowIndex

        Id_Concepto = GridIngresosDet.Rows(Fila).Cells("Id_Concepto").Value
        Id_Grupo = GridIngresosDet.Rows(Fila).Cells("Id_Grupo").Value

        ' Anything non-numeric, including an emptied cell, is saved as 0, so typing "abc" leaves
        ' 0.00 in the cell.
        If IsNumeric(GridIngresosDet.Rows(Fila).Cells(Columna).Value) = False Then
            Presupuesto = 0
        Else
            Presupuesto = GridIngresosDet.Rows(Fila).Cells(Columna).Value

        End If

        GridIngresosDet.Rows(Fila).Cells(Columna).Value = FormatNumber(Presupuesto, 2)

        'Sumariza Presupuesto
        iMes = NumMes(Columna)

        PresupuestoxConcepto(Id_Concepto, Id_Grupo, Presupuesto, iMes)


    End Sub
    ''' <summary>
    ''' Sends one amount for a concept, group and month of the current movement to
    ''' CONTA_SPR_FlujoPresupestoxConcepto. It does nothing when the movement or concept is blank.
    ''' Respuesta(0) equal to 0 means success; otherwise the text in Respuesta(1) is shown.
    ''' </summary>
    Sub PresupuestoxConcepto(ByVal Id_Concepto As String, ByVal Id_Grupo As String, ByVal Presupuesto As Double, ByVal iMes As Integer)

        On Error GoTo L0


        If Len(Trim(txtMovimiento.Text)) <= 0 Or Len(Trim(Id_Concepto)) <= 0 Then
            Exit Sub
        End If

        ' Slots 0 to 4 carry movement, concept, group, month and amount; slots 5 to 8 are sent
        ' empty. The amount is converted to text with the current culture, so 1500.5 may become
        ' "1500.5" or "1500,5".
        Dim Datos(8) As String
        Datos(0) = txtMovimiento.Text
        Datos(1) = Id_Concepto
        Datos(2) = Id_Grupo
        Datos(3) = iMes
        Datos(4) = Presupuesto
        Datos(5) = Nothing
        Datos(6) = Nothing
        Datos(7) = Nothing
        Datos(8) = Nothing


        Dim Respuesta(4) As String

        Respuesta = CONTA_SPR_FlujoPresupestoxConcepto(Datos)

        If Val(Respuesta(0)) = 0 Then

            Cursor = Cursors.Default

        Else
            MsgBox(Respuesta(1) & ", verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Presupuesto Flujo")
        End If

        Exit Sub
L0:

        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "Error al Presupuestar Concepto")

    End Sub
    Private Sub GridGral_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridGral.CellContentClick

    End Sub
End Class
