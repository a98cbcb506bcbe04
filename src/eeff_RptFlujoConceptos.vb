' Maintains the current company's cash-flow concepts and, for each concept, the accounts linked to
' it under four source forms. RellenaGrid fills the query-tab grid from a query that also counts
' each concept's linked accounts per form. The toolbar buttons set iAccionConceptoFlujo (1 new, 2
' modify, 3 delete, 4 view, 5 account assignment) and open the capture tab through ResetTABS.
' CmdAceptar_Click dispatches on that code to Conexiones routines that write the concept or its
' account links. It then resets the mode to 0, which makes ResetTABS return to a reloaded grid.
' Account assignment moves display strings between two list boxes and saves them by parsing each
' account id back out of its string.
Imports System.Data.SqlClient
Imports System.Linq
Imports System.Math
Imports System.Threading

Public Class eeff_RptFlujoConceptos

    Dim sel_Id_Concepto As String
    Dim id_detalle As Integer
    Dim tipo As String
    ''' <summary>
    ''' Text placed into the message box texts and captions of this form.
    ''' </summary>
    Dim titulo As String = "Concepto de Flujo Efectivo"

    ''' <summary>
    ''' Current action: 0 idle, 1 new, 2 modify, 3 delete, 4 view, 5 assigning accounts to a form;
    ''' ResetTABS, ActivaOpciones, DesActivaOpciones, the list move buttons and the Aceptar dispatch
    ''' all branch on it.
    ''' </summary>
    Dim iAccionConceptoFlujo As Integer
    ''' <summary>
    ''' One-shot permission read by SSTab_Selecting: ResetTABS sets it to 1 just before a
    ''' programmatic tab switch and the handler clears it when that switch is allowed, so other tab
    ''' changes are refused.
    ''' </summary>
    Dim iSelectTab As Integer

    Dim procesoLoading As New ThreadStart(AddressOf Conexiones.MostrarBoxLoading)
    Dim hiloLoading As Thread

    Dim Cuenta As String
    ''' <summary>
    ''' The two account tables are replaced by ListarCuentasAsignadasaConcepto with the tables
    ''' returned by the stored routine; DefinirDataTable gives them empty columns before the first
    ''' load.
    ''' </summary>
    Dim dtCtasSinAsignar As DataTable = Nothing
    Dim dtCtasAsignadas As DataTable = Nothing
    ''' <summary>
    ''' Holds only the account ids that GuardarRelacionCuentasporForma sends to the database.
    ''' </summary>
    Dim dtTemp As DataTable = Nothing
    Dim sel_Id_Cuenta As Integer
    ''' <summary>
    ''' Shared index field, also used as the loop counter by AgregarQuitarLista and
    ''' GuardarRelacionCuentasporForma, so its value does not survive those calls.
    ''' </summary>
    Dim I As Integer
    ''' <summary>
    ''' Source form selector matching the four count columns and the four form radio buttons: 1
    ''' collections register, 2 payments, 3 other movements, 4 account transfers; 0 when a non-count
    ''' column was clicked.
    ''' </summary>
    Dim iOpcForma As Integer

    ''' <summary>
    ''' Centers the order column and the four per-form account count columns; the names must match
    ''' the designer columns.
    ''' </summary>
    Private Sub FormateaGrid()

        Grid.Columns("ColOrden").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColNCtasCobCli").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColNCtasPagos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColNCtasOtrosMovtos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColNCtasTransferCtas").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

    End Sub

    ''' <summary>
    ''' Creates the three tables with their columns; Load calls this so the table fields are not
    ''' Nothing before any concept is loaded.
    ''' </summary>
    Public Sub DefinirDataTable()

        dtCtasSinAsignar = New DataTable("dtCtasSinAsignar")
        dtCtasSinAsignar.Columns.Add("Id_Cuenta", GetType(Integer))
        dtCtasSinAsignar.Columns.Add("Cuenta", GetType(String))
        dtCtasSinAsignar.Columns.Add("Nombre", GetType(String))

        dtCtasAsignadas = New DataTable("dtCtasAsignadas")
        dtCtasAsignadas.Columns.Add("Id_Cuenta", GetType(Integer))
        dtCtasAsignadas.Columns.Add("Cuenta", GetType(String))
        dtCtasAsignadas.Columns.Add("Nombre", GetType(String))

        dtTemp = New DataTable("dtTemp")
        dtTemp.Columns.Add("Id_Cuenta", GetType(Integer))

    End Sub

    Private Sub ActivaControles()

        '---------------------------------------------------------------
        ' objetivo: activar controles para que el usuario de informacion
        '---------------------------------------------------------------

        TxtConcepto.Enabled = True
        txtOrden.Enabled = True

        rbtnIngresos.Enabled = True
        rbtnEgresos.Enabled = True

    End Sub
    Private Sub DesActivaControles()

        '---------------------------------------------------------------
        ' objetivo: desactivar controles de captura de informacion
        '---------------------------------------------------------------

        TxtConcepto.Enabled = False
        txtOrden.Enabled = False

        rbtnIngresos.Enabled = False
        rbtnEgresos.Enabled = False

    End Sub
    'Activa Acciones
    Private Sub ActivaAcciones()

        '----------------------------------------------------------------
        ' Objetivo: principales acciones que cuentan con botones de comando
        '-----------------------------------------------------------------

        cmdNuevo.Enabled = True
        cmdModificar.Enabled = True
        cmdConsultar.Enabled = True
        cmdRefrescar.Enabled = True
        cmdEliminar.Enabled = True

        TxtFiltro.Enabled = True

    End Sub

    'Activa opciones
    Private Sub ActivaOpciones()

        '--------------------------------------------------------------------
        ' Objetivo: Botones para poder ACEPTAR O CANCELAR la accion en curso
        '-------------------------------------------------------------------

        If iAccionConceptoFlujo = 5 Then
            Cmd_AgregarUna.Enabled = True
            Cmd_AgregarTodas.Enabled = True
            Cmd_QuitarUna.Enabled = True
            Cmd_QuitarTodas.Enabled = True
        End If

        CmdAceptar.Enabled = True
        CmdCancela.Enabled = True

    End Sub

    'DesActiva Acciones
    Private Sub DesActivaAcciones()

        '----------------------------------------------------------------
        ' Objetivo: principales acciones que cuentan con botones de comando
        '-----------------------------------------------------------------

        cmdNuevo.Enabled = False
        cmdModificar.Enabled = False
        cmdConsultar.Enabled = False
        cmdEliminar.Enabled = False
        cmdRefrescar.Enabled = False

        TxtFiltro.Enabled = False

    End Sub

    'DesActiva opciones
    Private Sub DesActivaOpciones()

        '--------------------------------------------------------------------
        ' Objetivo: Botones para poder ACEPTAR O CANCELAR la accion en curso
        '-------------------------------------------------------------------

        If iAccionConceptoFlujo = 5 Then
            Cmd_AgregarUna.Enabled = False
            Cmd_AgregarTodas.Enabled = False
            Cmd_QuitarUna.Enabled = False
            Cmd_QuitarTodas.Enabled = False

        End If

        CmdAceptar.Enabled = False
        CmdCancela.Enabled = False
    End Sub

    Private Sub Reset()

        TxtIdconcepto.Clear()
        txtOrden.Clear()
        TxtConcepto.Clear()

    End Sub

    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click


        RellenaGrid()

    End Sub

    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click

        ' Mode 1 has to be set before ResetTABS, which opens the capture tab for any nonzero mode
        ' instead of reloading the grid.
        iAccionConceptoFlujo = 1
        DesActivaAcciones()
        ActivaOpciones()
        ActivaControles()
        Reset()

        ResetTABS()

        Me.Text = My.Application.Info.ProductName + " ( Nuevo Registro )"

    End Sub

    Private Sub eeff_RptFlujoConceptos_Load(sender As Object, e As EventArgs) Handles Me.Load

        FormateaGrid()

        ' Only profiles of type INCLUYENTE have the four action buttons passed to
        ' VOficina.EvaluarAcciones.
        If UCase(Trim(NetVariables.Glb_TipoPerfil)) = "INCLUYENTE" Then
            VOficina.EvaluarAcciones(Me.Name, cmdNuevo, cmdModificar, cmdConsultar, cmdEliminar)
        End If

        DefinirDataTable()

    End Sub

    Private Sub eeff_RptFlujoConceptos_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged

        ' Any error raised by these size assignments is skipped.
        On Error Resume Next
        ' The tab fills the form below the action frame and the grid fills the tab below the
        ' filter frame, each leaving a 10-pixel gap.
        SSTab.Height = Me.Height - FrameAcciones.Height - 10
        Grid.Height = SSTab.Height - FrameConsultas.Height - 10

    End Sub

    Private Sub cmdModificar_Click(sender As Object, e As EventArgs) Handles cmdModificar.Click

        ' Guards only against an empty grid; the row used is the one holding the current cell.
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevamente", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        iAccionConceptoFlujo = 2

        ' Colid_concepto holds the id as text; TraerDatos loads the concept into the capture
        ' controls and also reloads the account lists.
        sel_Id_Concepto = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("Colid_concepto").Value.ToString

        If TraerDatos(sel_Id_Concepto) Then
            ActivaControles()
            ActivaOpciones()
            DesActivaAcciones()
            ResetTABS()
            Me.Text = My.Application.Info.ProductName + " ( Modificar Registro )"
        Else
            MsgBox("El Concepto : " + Trim(sel_Id_Concepto) + " no ha sido localizado, refresca datos, intenta de nuevo", MsgBoxStyle.Critical, "Atencion")
        End If

    End Sub

    Private Sub cmdConsultar_Click(sender As Object, e As EventArgs) Handles cmdConsultar.Click

        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        TxtIdconcepto.Enabled = False
        TxtConcepto.Enabled = False

        ' Mode 4 is view-only: capture controls are disabled but Aceptar stays enabled, and since
        ' Aceptar has no branch for 4 it just returns to the grid.
        iAccionConceptoFlujo = 4

        sel_Id_Concepto = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("Colid_concepto").Value.ToString

        If TraerDatos(sel_Id_Concepto) Then
            DesActivaControles()
            ActivaOpciones()
            DesActivaAcciones()
            ResetTABS()

            Me.Text = My.Application.Info.ProductName + " ( Consultando Reporte )"
        Else
            MsgBox("El " + titulo + " : " + Trim(sel_Id_Concepto) + " no se localizo, refresca datos, intenta de nuevo", MsgBoxStyle.Critical, "Atencion")
        End If

    End Sub

    Private Sub cmdEliminar_Click(sender As Object, e As EventArgs) Handles cmdEliminar.Click

        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        sel_Id_Concepto = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("Colid_concepto").Value.ToString

        If MsgBox("Deseas eliminar el " + titulo, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Eliminar " + titulo) = MsgBoxResult.Yes Then

            Me.Cursor = Cursors.WaitCursor

            Me.Cursor = Cursors.Default

            ' Deletion reuses the Aceptar handler: mode 3 sends sel_Id_Concepto with action code 3
            ' to the ABC routine.
            iAccionConceptoFlujo = 3

            CmdAceptar_Click(sender, e)

        End If

    End Sub

    ''' <summary>
    ''' Builds the grid query: each concept of the current company plus four correlated COUNT
    ''' subqueries over eeff.Flujo_Rpt_ConceptosDet, one per forma value, giving the number of
    ''' linked accounts per source form, with Coalesce turning a missing count into 0.
    ''' </summary>
    Private Function EstableceSql() As String

        Dim sTemp As String

        sTemp = " "
        sTemp = sTemp & " Select  "
        sTemp = sTemp & " C.Id_Concepto,C.Concepto,C.Clasificacion,C.Orden , "

        sTemp = sTemp & " Coalesce((Select COUNT(*) "
        sTemp = sTemp & " From eeff.Flujo_Rpt_ConceptosDet D "
        sTemp = sTemp & " Where D.id_empresa=C.id_empresa And D.forma='RegistroCobranza'"
        sTemp = sTemp & " And D.id_concepto=C.id_concepto),0) RegistroCobranza,"

        sTemp = sTemp & " Coalesce((Select COUNT(*) "
        sTemp = sTemp & " From eeff.Flujo_Rpt_ConceptosDet D "
        sTemp = sTemp & " Where D.id_empresa=C.id_empresa And D.forma='SolPago'"
        sTemp = sTemp & " And D.id_concepto=C.id_concepto),0) SolPago,"

        sTemp = sTemp & " Coalesce((Select COUNT(*) "
        sTemp = sTemp & " From eeff.Flujo_Rpt_ConceptosDet D "
        sTemp = sTemp & " Where D.id_empresa=C.id_empresa And D.forma='SolOtrosMovtos'"
        sTemp = sTemp & " And D.id_concepto=C.id_concepto),0) SolOtrosMovtos,"

        sTemp = sTemp & " Coalesce((Select COUNT(*) "
        sTemp = sTemp & " From eeff.Flujo_Rpt_ConceptosDet D "
        sTemp = sTemp & " Where D.id_empresa=C.id_empresa And D.forma='TrasCtaBancos'"
        sTemp = sTemp & " And D.id_concepto=C.id_concepto),0) TrasCtaBancos,"

        sTemp = sTemp & " C.Id_Usuario ,C.fum"
        sTemp = sTemp & " From eeff.Flujo_Rpt_Conceptos  C "

        sTemp = sTemp & " where C.Id_Empresa = @Id_Empresa "

        ' The filter clause is added only when the box has text; the text goes in as @Filtro and
        ' the server builds the pattern '%' + text + '%'. With only spaces in the box the clause
        ' is still added, and the trimmed empty @Filtro matches every concept.
        If TxtFiltro.Text <> "" Then
            sTemp = sTemp & " And C.Concepto Like '%' + @Filtro + '%' "
        End If

        ' Sorting by Orden and then by Id keeps concepts with equal order in a fixed sequence.
        sTemp = sTemp & " Order by C.Orden ,C.Id_Concepto "

        Return sTemp

    End Function

    ''' <summary>
    ''' Runs the EstableceSql query on the shared connection, clears the grid, adds one row per
    ''' concept, colours its classification cell and reports the row count in the caption.
    ''' </summary>
    Private Sub RellenaGrid()

        Dim Sql As String = EstableceSql()
        Dim SqlComm As SqlCommand = New SqlCommand(Sql, Conexiones.Glb_cnnServer)
        SqlComm.Parameters.AddWithValue("@Id_Empresa", NetVariables.Glb_Id_Empresa)
        ' The parameter is added whether or not EstableceSql included the filter clause.
        SqlComm.Parameters.AddWithValue("@Filtro", TxtFiltro.Text.Trim)
        Dim SqlDtr As SqlDataReader = SqlComm.ExecuteReader

        Try
        Me.Cursor = Cursors.WaitCursor
        Grid.Rows.Clear()

        Dim nRegistros As Integer

        If SqlDtr.HasRows Then
            Do While SqlDtr.Read

                ' Values are passed by position, so this order must match the grid's column order:
                ' id, concept, classification, order, the four form counts, fum, user.
                Grid.Rows.Add(Trim(SqlDtr.Item("Id_Concepto")), _
                              Trim(SqlDtr.Item("Concepto")), _
                              Trim(SqlDtr.Item("Clasificacion")), _
                              Trim(SqlDtr.Item("Orden")), _
                              Trim(SqlDtr.Item("RegistroCobranza")), _
                              Trim(SqlDtr.Item("SolPago")), _
                              Trim(SqlDtr.Item("SolOtrosMovtos")), _
                              Trim(SqlDtr.Item("TrasCtaBancos")), _
                              Trim(SqlDtr.Item("Fum")), _
                              Trim(SqlDtr.Item("Id_Usuario")))

                ' Classification is compared after trimming and upper-casing: INGRESOS is shown
                ' green, EGRESOS red, and any other value grey.
                If Trim(UCase(SqlDtr.Item("Clasificacion"))) = "INGRESOS" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColClasificacion").Style.ForeColor = System.Drawing.Color.DarkGreen
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColClasificacion").Style.BackColor = System.Drawing.Color.LightGreen
                ElseIf Trim(UCase(SqlDtr.Item("Clasificacion"))) = "EGRESOS" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColClasificacion").Style.ForeColor = System.Drawing.Color.DarkRed
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColClasificacion").Style.BackColor = System.Drawing.Color.LightCoral
                Else
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColClasificacion").Style.ForeColor = System.Drawing.Color.Black
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColClasificacion").Style.BackColor = System.Drawing.Color.LightGray
                End If

                nRegistros = nRegistros + 1

            Loop
        End If

        ' nRegistros starts at 0, so an empty result shows "( 0 Registros Encontrados)".
        Me.Text = My.Application.Info.ProductName + " ( " + CStr(nRegistros) + " Registros Encontrados)"

        Me.Cursor = Cursors.Default
        Finally
        ' The Finally block closes the reader even if adding rows fails, so later commands on
        ' Conexiones.Glb_cnnServer can open their own reader.
        SqlDtr.Close()
        SqlDtr = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads one concept by company and id into the capture controls and returns True only when a
    ''' row was found, then calls Seleccionar to highlight the form for iOpcForma and reload the
    ''' account lists. Errors jump to L0, which closes the reader, returns False and shows the error
    ''' text.
    ''' </summary>
    Public Function TraerDatos(ByVal sel_Id_Concepto As String) As Boolean

        On Error GoTo L0

        Dim sTemp As String
        Dim SqlComm As SqlCommand
        Dim SqlDtr As SqlDataReader

        sTemp = " Select "
        sTemp = sTemp & " Id_Concepto ,"
        sTemp = sTemp & " Concepto,"
        sTemp = sTemp & " Clasificacion,"
        sTemp = sTemp & " Orden "
        sTemp = sTemp & " From eeff.Flujo_Rpt_Conceptos C "
        sTemp = sTemp & " Where Id_Empresa = @Id_Empresa"
        sTemp = sTemp & " And Id_Concepto = @Id_Concepto"

        SqlComm = New SqlCommand(sTemp, Conexiones.Glb_cnnServer)
        SqlComm.Parameters.AddWithValue("@Id_Empresa", NetVariables.Glb_Id_Empresa)
        SqlComm.Parameters.AddWithValue("@Id_Concepto", sel_Id_Concepto)
        SqlDtr = SqlComm.ExecuteReader
        TraerDatos = False

        If SqlDtr.HasRows Then
            Do While SqlDtr.Read

                TxtIdconcepto.Text = Trim(SqlDtr.Item("Id_Concepto"))
                TxtConcepto.Text = Trim(SqlDtr.Item("Concepto"))
                txtOrden.Text = SqlDtr.Item("Orden")

                ' Any Clasificacion value other than INGRESOS checks the Egresos button.
                If SqlDtr.Item("Clasificacion") = "INGRESOS" Then
                    rbtnIngresos.Checked = True
                Else
                    rbtnEgresos.Checked = True
                End If

            Loop
            TraerDatos = True
        End If
        SqlDtr.Close()
        SqlDtr = Nothing

        ' Runs for both found and not-found results; the account lists are reloaded for whatever
        ' id TxtIdconcepto now holds.
        Seleccionar()

        Exit Function
L0:
        If SqlDtr IsNot Nothing Then SqlDtr.Close()
        SqlDtr = Nothing
        TraerDatos = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( TraerDatosReporte )")
    End Function

    Public Sub ListarCuentasAsignadasaConcepto()

        Dim ds As DataSet

        ' With no concept id loaded nothing is queried and both lists keep their current contents.
        If Len(Trim(TxtIdconcepto.Text)) = 0 Then Exit Sub

        Me.Cursor = Cursors.Default

        Lst_CtasAsignadas.Items.Clear()
        Lst_CtasExistentes.Items.Clear()

        ' Table 0 of the result feeds Lst_CtasExistentes and table 1 feeds Lst_CtasAsignadas, both
        ' for this concept and the form in iOpcForma.
        ds = Conexiones.EEFF_SPR_Flujo_ListarConceptosDet(Trim(TxtIdconcepto.Text), iOpcForma)
        dtCtasSinAsignar = ds.Tables(0)
        dtCtasAsignadas = ds.Tables(1)

        LlenarListas()

        Me.Cursor = Cursors.Default

    End Sub

    Public Sub LlenarListas()

        If dtCtasSinAsignar.Rows.Count > 0 Then
            For Each dr As DataRow In dtCtasSinAsignar.Rows

                ' The id must stay first and be followed by a space, because
                ' GuardarRelacionCuentasporForma splits on that space; ids wider than four digits
                ' are kept whole, so 12345 gives "12345 ".
                Cuenta = String.Format("{0:0000 }", Conexiones.Valor(dr.Item("Id_Cuenta")))
                Cuenta = Cuenta + " [" + Trim(dr.Item("Cuenta")) + "]"
                Cuenta = Cuenta + " [" + Trim(dr.Item("Nombre")) + "]"

                Lst_CtasExistentes.Items.Add(Cuenta)

            Next

            ' The first item is preselected so the single-move buttons have an item to act on.
            Lst_CtasExistentes.SelectedIndex = 0

        End If

        Lst_CtasExistentes.Enabled = True

        If dtCtasAsignadas.Rows.Count > 0 Then
            For Each dr As DataRow In dtCtasAsignadas.Rows

                Cuenta = String.Format("{0:0000 }", Conexiones.Valor(dr.Item("Id_Cuenta")))
                Cuenta = Cuenta + " [" + Trim(dr.Item("Cuenta")) + "]"
                Cuenta = Cuenta + " [" + Trim(dr.Item("Nombre")) + "]"

                Lst_CtasAsignadas.Items.Add(Cuenta)

            Next

            Lst_CtasAsignadas.SelectedIndex = 0

        End If

        Lst_CtasAsignadas.Enabled = True

    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click

        Dim sRepCont As String = ""
        Dim iOrden As Integer = 0

        ' Only new and modify validate the name and compute classification and order; delete, view
        ' and assignment skip this block.
        If iAccionConceptoFlujo = 1 Or iAccionConceptoFlujo = 2 Then
            If TxtConcepto.Text = "" Then
                MsgBox("Por favor agregue el nombre del Reporte", MsgBoxStyle.Information, "Agregar " + titulo)
                Exit Sub
            End If

            ' The classification sent is the caption of the checked radio button; with Ingresos
            ' unchecked the Egresos caption is used.
            If rbtnIngresos.Checked Then
                sRepCont = rbtnIngresos.Text
            Else
                sRepCont = rbtnEgresos.Text
            End If

            ' An empty order defaults to 1; otherwise Val reads the leading number, so "12abc"
            ' gives 12 and "abc" gives 0.
            If Len(Trim(txtOrden.Text)) <= 0 Then
                iOrden = 1
            Else
                iOrden = CInt(Val(Trim(txtOrden.Text)))
            End If
        End If

        ' Six slots (0 to 5) of which 0 to 4 are filled: id, concept, classification, order and
        ' action code 1, 2 or 3.
        Dim dato(5) As String

        Select Case iAccionConceptoFlujo
            Case 1

                '------------
                ' Agregar registro
                '-------------
                dato(0) = ""
                dato(1) = TxtConcepto.Text
                dato(2) = sRepCont
                dato(3) = iOrden
                dato(4) = 1
                Dim Resultado(4) As String

                Resultado = Conexiones.EEFF_SPR_Flujo_ABCConceptos(dato)

                ' A first result value of 0 means success; on anything else the handler exits and
                ' stays in the current mode so the user can correct the data and try again.
                If Val(Resultado(0)) = 0 Then
                    MsgBox("El " + titulo + " se ah dado de alta correctamente", MsgBoxStyle.Information, "Agregar " + titulo)

                    Me.Cursor = Cursors.Default

                    iAccionConceptoFlujo = 0

                    Reset()
                    ActivaAcciones()
                    DesActivaOpciones()
                Else
                    MsgBox("El " + titulo + " no ah podido agregarse, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Agregar " + titulo)
                    Exit Sub
                End If


            Case 2
                '------------
                '   Actualizar Reporte
                '------------
                dato(0) = TxtIdconcepto.Text
                dato(1) = TxtConcepto.Text
                dato(2) = sRepCont
                ' For modify the order is sent as the raw txtOrden text, not the iOrden computed
                ' above.
                dato(3) = txtOrden.Text
                dato(4) = 2
                Dim Resultado(4) As String

                Resultado = Conexiones.EEFF_SPR_Flujo_ABCConceptos(dato)

                If Val(Resultado(0)) = 0 Then

                    MsgBox("El " + titulo + " se ha modificado correctamente", MsgBoxStyle.Information, "Modificar " + titulo)

                    Me.Cursor = Cursors.Default

                    iAccionConceptoFlujo = 0

                    Reset()
                    ActivaAcciones()
                    DesActivaOpciones()
                Else
                    MsgBox("El " + titulo + " no ha podido modificarse, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Modificar " + titulo)
                    Exit Sub
                End If

            Case 3

                '------------
                '   Eliminar Reporte
                '------------

                dato(0) = sel_Id_Concepto
                dato(1) = ""
                dato(2) = ""
                dato(3) = 0
                dato(4) = 3
                Dim Resultado(4) As String

                Resultado = Conexiones.EEFF_SPR_Flujo_ABCConceptos(dato)

                If Val(Resultado(0)) = 0 Then

                    MsgBox("El " + titulo + " se ha Eliminado correctamente", MsgBoxStyle.Information, "Eliminar " + titulo)

                    Me.Cursor = Cursors.Default

                    iAccionConceptoFlujo = 0

                    Reset()
                    ActivaAcciones()
                    DesActivaOpciones()
                Else
                    MsgBox("El " + titulo + " no ha podido Eliminarse, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Eliminar " + titulo)
                    Exit Sub
                End If

            Case 5
                ' Mode 5 saves the account links of the form currently selected before leaving.
                GuardarRelacionCuentasporForma()

        End Select

        ' Common ending for every case that did not exit early: with the mode back at 0, ResetTABS
        ' removes TabConceptos, returns to the query tab and reloads the grid, so the counts
        ' reflect the change.
        DesActivaOpciones()
        iAccionConceptoFlujo = 0

        Reset()
        ActivaAcciones()
        DesActivaOpciones()

        Reset()
        ActivaAcciones()
        DesActivaOpciones()
        DesActivaControles()


        ResetTABS()


    End Sub

    Private Sub CmdCancela_Click(sender As Object, e As EventArgs) Handles CmdCancela.Click
        ' Disables the move buttons while the mode is still 5 and then clears it; nothing is
        ' saved, including account moves not yet accepted.
        DesActivaOpciones()
        iAccionConceptoFlujo = 0

        '------------------------
        'Cancelo la accion a desarrollar
        ActivaAcciones()
        ActivaAcciones()
        DesActivaOpciones()
        DesActivaControles()
        Reset()

        ResetTABS()

        Me.Text = My.Application.Info.ProductName


    End Sub

    ''' <summary>
    ''' While the pointer is over Cancelar or Salir, BtnCancelar is True; TxtId_Usuario_LostFocus
    ''' reads it and returns at once in that case.
    ''' </summary>
    Private Sub CmdCancela_MouseEnter(sender As Object, e As EventArgs) Handles CmdCancela.MouseEnter
        NetVariables.BtnCancelar = True
    End Sub
    Private Sub CmdCancela_MouseHover(sender As Object, e As EventArgs) Handles CmdCancela.MouseHover
        NetVariables.BtnCancelar = True
    End Sub
    Private Sub CmdCancela_MouseLeave(sender As Object, e As EventArgs) Handles CmdCancela.MouseLeave
        NetVariables.BtnCancelar = False
    End Sub
    Private Sub CmdSalir_MouseEnter(sender As Object, e As EventArgs) Handles CmdSalir.MouseEnter
        NetVariables.BtnCancelar = True
    End Sub
    Private Sub CmdSalir_MouseHover(sender As Object, e As EventArgs) Handles CmdSalir.MouseHover
        NetVariables.BtnCancelar = True
    End Sub
    Private Sub CmdSalir_MouseLeave(sender As Object, e As EventArgs) Handles CmdSalir.MouseLeave
        NetVariables.BtnCancelar = False
    End Sub
    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Reset()
        Me.Close()
    End Sub

    Private Sub CmbTipo_LostFocus(sender As Object, e As EventArgs)


    End Sub

    Private Sub TxtId_Usuario_LostFocus(sender As Object, e As EventArgs)

        If NetVariables.BtnCancelar Then Exit Sub
        If iAccionConceptoFlujo Then
        End If

    End Sub

    Private Sub BtnExporta_a_Excel_Click(sender As Object, e As EventArgs)
        'Control que permite generar un libro de MS-Excel del Grid< par apoder visualizar la consulta>
        'Y ver los detallles de la consulta o lo que se quiera hacer con ella

        'Carga el Grid (datagridview ) a Excel

        If MsgBox("Deseas exportar la informacion mostrada en el Grsel_Id_Concepto a Microsoft Excel", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exportar a Excel") = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor

            ' Exports the grid as displayed, so the current filter applies.
            Conexiones.Exporta_a_Excel(Grid)

            Me.Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' With any nonzero mode this opens the capture tab; with mode 0 it removes the TabConceptos
    ''' page if present, selects the query tab and reloads the grid.
    ''' </summary>
    Public Sub ResetTABS()

        '--------------------------------------------------------------------------------------------------
        ' Objetivo: una vez realizada la accion requerida por el usuario, retornamos el control al grid 
        '           conel resultado obtenido o el que ya tenia.
        '--------------------------------------------------------------------------------------------------

        If iAccionConceptoFlujo = 1 Or
            iAccionConceptoFlujo = 2 Or
            iAccionConceptoFlujo = 3 Or
            iAccionConceptoFlujo = 4 Or
            iAccionConceptoFlujo = 5 Then

            ' Grants SSTab_Selecting the single permitted switch for the SelectTab call that
            ' follows.
            iSelectTab = 1
            SSTab.SelectTab(TabCaptura)

            Exit Sub
        End If

        '--------------------------------------------------------
        'Mostramos el Grid con la nueva informacion  o el resultado de la consulta
        iSelectTab = 1

        ' The TabPages key indexer returns Nothing when no page has that name, so the clear and
        ' removal run only while the page exists.
        If SSTab.TabPages.Item("TabConceptos") IsNot Nothing Then
            SSTab.TabPages.Item("TabConceptos").Controls.Clear()
            SSTab.TabPages.Remove(SSTab.TabPages.Item("TabConceptos"))
        End If

        SSTab.SelectTab(TabConsulta)
        RellenaGrid()

    End Sub

    ''' <summary>
    ''' TabConceptos can always be selected; any other tab only when iSelectTab was set by
    ''' ResetTABS, which this handler then clears; otherwise the change is cancelled.
    ''' </summary>
    Private Sub SSTab_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles SSTab.Selecting

        If e.TabPage.Name = "TabConceptos" Then
            e.Cancel = False

        ElseIf iSelectTab = 1 Then
            e.Cancel = False
            iSelectTab = 0
        Else
            e.Cancel = True
        End If

    End Sub

    Private Sub Grid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellClick

        If Grid.RowCount <= 0 Then
            MsgBox("Por favor selecccione una celda valida.", MsgBoxStyle.Information, "Columna invalida")
            Exit Sub
        End If

        ' Row header clicks give ColumnIndex -1 and are ignored.
        If e.ColumnIndex < 0 Then Exit Sub

        Dim sColumna As String

        sColumna = Grid.Columns(e.ColumnIndex).Name.Trim()

        ' Clicking a count column picks its form and opens assignment mode for that concept; for
        ' example a click in ColNCtasPagos gives iOpcForma 2, so TraerDatos then Seleccionar
        ' highlight rbTesoPagos and list that form's accounts.
        Select Case sColumna
            Case "ColNCtasCobCli"
                iOpcForma = 1
            Case "ColNCtasPagos"
                iOpcForma = 2
            Case "ColNCtasOtrosMovtos"
                iOpcForma = 3
            Case "ColNCtasTransferCtas"
                iOpcForma = 4
            Case Else
                iOpcForma = 0
        End Select

        sel_Id_Concepto = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("Colid_concepto").Value.ToString


        If iOpcForma > 0 And iOpcForma < 5 Then
            ' Mode 5 is set before TraerDatos so ActivaOpciones enables the move buttons and
            ' ResetTABS opens the capture tab.
            iAccionConceptoFlujo = 5
            If TraerDatos(sel_Id_Concepto) Then
                DesActivaControles()
                DesActivaAcciones()
                ActivaOpciones()
                ResetTABS()
            End If
        End If

    End Sub

    Private Sub Cmd_AgregarUna_Click(sender As Object, e As EventArgs) Handles Cmd_AgregarUna.Click

        If Not iAccionConceptoFlujo = 5 Then Exit Sub
        If Lst_CtasExistentes.SelectedIndex < 0 Then Exit Sub

        I = Lst_CtasExistentes.SelectedIndex
        ' The display string itself moves between lists. The id is read back from its leading
        ' digits, up to the first space, when saving.
        Lst_CtasAsignadas.Items.Add(Lst_CtasExistentes.Text)
        Lst_CtasExistentes.Items.Remove(Lst_CtasExistentes.SelectedItem)

        ' Moves the selection on within the remaining items when the index allows, so repeated
        ' clicks keep moving accounts.
        If Lst_CtasExistentes.SelectedIndex + 1 < Lst_CtasExistentes.Items.Count Then
            Lst_CtasExistentes.SelectedIndex = Lst_CtasExistentes.SelectedIndex + 1
        End If

    End Sub

    Private Sub Cmd_QuitarUna_Click(sender As Object, e As EventArgs) Handles Cmd_QuitarUna.Click

        If Not iAccionConceptoFlujo = 5 Then Exit Sub
        If Lst_CtasAsignadas.SelectedIndex < 0 Then Exit Sub

        Lst_CtasExistentes.Items.Add(Lst_CtasAsignadas.Text)
        Lst_CtasAsignadas.Items.Remove(Lst_CtasAsignadas.SelectedItem)

        If Lst_CtasAsignadas.SelectedIndex + 1 < Lst_CtasAsignadas.Items.Count Then
            Lst_CtasAsignadas.SelectedIndex = Lst_CtasAsignadas.SelectedIndex + 1
        End If

    End Sub

    Private Sub Cmd_AgregarTodas_Click(sender As Object, e As EventArgs) Handles Cmd_AgregarTodas.Click
        AgregarQuitarLista(Lst_CtasExistentes, Lst_CtasAsignadas)
    End Sub

    Public Sub AgregarQuitarLista(ByRef List1 As ListBox, ByRef List2 As ListBox)
        If List1.Items.Count > 0 Then
            For I = 0 To List1.Items.Count - 1
                List2.Items.Add(List1.Items(I).ToString)
            Next
            List1.Items.Clear()
        End If
    End Sub

    Private Sub Cmd_QuitarTodas_Click(sender As Object, e As EventArgs) Handles Cmd_QuitarTodas.Click
        AgregarQuitarLista(Lst_CtasAsignadas, Lst_CtasExistentes)
    End Sub

    Private Sub rbCliRegCobranza_Click(sender As Object, e As EventArgs) Handles rbCliRegCobranza.Click

        ' In assignment mode the assigned list is saved under the old iOpcForma before the form
        ' changes; setting iOpcForma first would store these accounts under the new form.
        ' Seleccionar then loads the new form's lists.
        If iAccionConceptoFlujo = 5 Then
            GuardarRelacionCuentasporForma()
        End If

        iOpcForma = 1
        Seleccionar()

    End Sub

    Private Sub rbTesoTraspasoCtas_Click(sender As Object, e As EventArgs) Handles rbTesoTraspasoCtas.Click

        If iAccionConceptoFlujo = 5 Then
            GuardarRelacionCuentasporForma()
        End If

        iOpcForma = 4
        Seleccionar()

    End Sub

    Private Sub rbTesoOtrosMovtos_Click(sender As Object, e As EventArgs) Handles rbTesoOtrosMovtos.Click

        If iAccionConceptoFlujo = 5 Then
            GuardarRelacionCuentasporForma()
        End If

        iOpcForma = 3
        Seleccionar()


    End Sub

    Private Sub rbTesoPagos_Click(sender As Object, e As EventArgs) Handles rbTesoPagos.Click

        If iAccionConceptoFlujo = 5 Then

            GuardarRelacionCuentasporForma()

        End If

        iOpcForma = 2
        Seleccionar()

    End Sub

    ''' <summary>
    ''' Highlights the radio button for iOpcForma, where any value other than 2, 3 or 4, including 0
    ''' and 1, selects the collections button, then reloads both account lists.
    ''' </summary>
    Public Sub Seleccionar()

        '-------------------------------------
        DesSeleccionar()
        '-------------------------------------

        Select Case iOpcForma

            Case 2

                rbTesoPagos.BackColor = ColorTranslator.FromHtml("#a81919")
                rbTesoPagos.ForeColor = ColorTranslator.FromHtml("#FFFFFF")
                rbTesoPagos.Checked = True


            Case 3

                rbTesoOtrosMovtos.BackColor = ColorTranslator.FromHtml("#a81919")
                rbTesoOtrosMovtos.ForeColor = ColorTranslator.FromHtml("#FFFFFF")
                rbTesoOtrosMovtos.Checked = True


            Case 4

                rbTesoTraspasoCtas.BackColor = ColorTranslator.FromHtml("#a81919")
                rbTesoTraspasoCtas.ForeColor = ColorTranslator.FromHtml("#FFFFFF")
                rbTesoTraspasoCtas.Checked = True


            Case Else

                rbCliRegCobranza.BackColor = ColorTranslator.FromHtml("#a81919")
                rbCliRegCobranza.ForeColor = ColorTranslator.FromHtml("#FFFFFF")
                rbCliRegCobranza.Checked = True

        End Select

        ListarCuentasAsignadasaConcepto()

    End Sub

    Public Sub DesSeleccionar()

        ' Clears the checks and colours of all four buttons first so that only the one chosen
        ' afterwards stays highlighted.
        rbTesoPagos.Checked = False
        rbTesoOtrosMovtos.Checked = False
        rbTesoTraspasoCtas.Checked = False
        rbCliRegCobranza.Checked = False

        rbTesoPagos.BackColor = Color.Transparent
        rbTesoOtrosMovtos.BackColor = Color.Transparent
        rbCliRegCobranza.BackColor = Color.Transparent
        rbTesoTraspasoCtas.BackColor = Color.Transparent

        rbTesoPagos.ForeColor = Color.Black
        rbTesoOtrosMovtos.ForeColor = Color.Black
        rbCliRegCobranza.ForeColor = Color.Black
        rbTesoTraspasoCtas.ForeColor = Color.Black

    End Sub

    ''' <summary>
    ''' Builds dtTemp with one row per item in the assigned list and passes it with the concept id
    ''' and current form to the Conexiones routine; the unassigned list is not sent.
    ''' </summary>
    Public Sub GuardarRelacionCuentasporForma()

        ' Clearing first keeps ids from an earlier save from being sent again.
        dtTemp.Rows.Clear()

        For I = 0 To Lst_CtasAsignadas.Items.Count - 1
            ' Recovers Id_Cuenta from the list text up to its first space, which LlenarListas
            ' pads to at least four digits: "0007  [..." gives Val("0007") = 7.
            sel_Id_Cuenta = Val(Split(CStr(Lst_CtasAsignadas.Items(I)), " ")(0))
            dtTemp.Rows.Add(sel_Id_Cuenta)
        Next

        Conexiones.EEFF_SPR_Flujo_ActualizaConceptosDet(dtTemp, TxtIdconcepto.Text, iOpcForma)

    End Sub


End Class
