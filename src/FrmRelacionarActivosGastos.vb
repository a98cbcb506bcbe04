Public Class FrmRelacionarActivosGastos

    ''' <summary>
    ''' Every query, change and the Excel export go through this object; GetConsultaSP takes the
    ''' procedure name under "nameProcedure" plus its parameters in one dictionary.
    ''' </summary>
    Private _Consulta As New Consultas_RelacionAF_Con
    ''' <summary>
    ''' Used only by the export button, which opens the loading modal before the query and closes it
    ''' on each exit path.
    ''' </summary>
    Private _CargaModal As New miBackWorker

    ''' <summary>
    ''' Key of the chosen history row; set by ObtenerSeleccionGrid1 and ValidarDatos, sent by the
    ''' relate, unlink and not-found actions, and reset to 0 by LimpiarSelecciones.
    ''' </summary>
    Private IdHistorico As Integer
    ''' <summary>
    ''' Key and type of the chosen asset, taken from the hidden Identificador and TipoAF columns of
    ''' DGV_AF; both are reset to 0 together with IdHistorico.
    ''' </summary>
    Private IdAf As Integer
    Private IdTipo As Integer

    Private Sub FrmRelacionarActivosGastos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Consultas()
    End Sub

    'ALTERNAR LA SELECCION:

    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged

        'VALIDAR SI SE PUEDE O NO CAMBIAR:

        If rb_ConRelacion.Checked = True And RadioButton3.Checked = True Then
            ' Related records combined with RadioButton3 are refused. Forcing RadioButton4 back to
            ' checked raises CheckedChanged again, so this handler reruns with the restored state.
            MsgBox("No se puede consultar relaciones ya asignadas y modificar manualmente, primero desenlace una relación y después modifique manualmente")
            RadioButton4.Checked = True
            Exit Sub
        End If

        'LIMPIAR SELECCIONES DE CAMPO:

        LlenarPanel1()
        LlenarPanel2()

        ' This guard avoids setting an index on an empty combo when the branch list returned no
        ' rows.
        If cmb_Sucursal.Items.Count > 0 Then
            cmb_Sucursal.SelectedIndex = 0
        End If

        txt_MOIUnitario.Clear()
        txt_DepreciacionPorcentaje.Clear()
        txt_MesesDepreciados.Clear()
        txt_TotalDepreciado.Clear()

        ' When checked, values come from the chosen history row, so the branch combo and amount
        ' boxes are display only. Otherwise the history grid is disabled and the boxes become
        ' editable. txt_TotalDepreciado is never disabled, because calularDMensual fills it in
        ' manual mode.
        If RadioButton4.Checked = True Then


            '1.1 ALTERNA LOS PANELES:

            pnl_Izquierdo.Enabled = True
            pnl_Izquierdo.BackColor = Color.White

            cmb_Sucursal.Enabled = False
            txt_MOIUnitario.Enabled = False
            txt_DepreciacionPorcentaje.Enabled = False
            txt_MesesDepreciados.Enabled = False

            '1.2 VUELVO A CARGAR LOS PANELES:

            LlenarPanel1()
            LlenarPanel2()

            '1.4 LIMPIA LAS SELECCIONES

            LimpiarSelecciones()

        Else

            '2.1 ALTERNA LOS PANELES:

            pnl_Izquierdo.Enabled = False
            pnl_Izquierdo.BackColor = Color.LightGray

            cmb_Sucursal.Enabled = True
            txt_MOIUnitario.Enabled = True
            txt_DepreciacionPorcentaje.Enabled = True
            txt_MesesDepreciados.Enabled = True

            '2.2 VACIO EL PANEL IZQUIEDO
            'Y CARGO EL DERECHO

            LlenarPanel2()
            ' Emptying the history grid means no history row can be picked while values are typed
            ' by hand.
            LimpiarPanel1()

            '2.4 LIMPIA LAS SELECCIONES

            LimpiarSelecciones()
        End If
    End Sub

    'CAMBIO EN COMBOS Y TEXTOS QUE FILTRAN:
    Private Sub cmb_TipoAF_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_TipoAF.SelectedIndexChanged
        'SELECCIONO POR TIPO:
        LlenarPanel2()
    End Sub

    Private Sub txt_DescripcionAF_TextChanged(sender As Object, e As EventArgs) Handles txt_DescripcionAF.TextChanged
        'SELECCIONO POR DESCRIPCION:
        LlenarPanel2()
    End Sub

    Private Sub txt_DescripcionConta_TextChanged(sender As Object, e As EventArgs) Handles txt_DescripcionConta.TextChanged
        'SELECCIONO POR DESCRIPCION:
        LlenarPanel1()
    End Sub

    'ALTERNAR ESTADO DE RELACION

    Private Sub rb_SinRelacion_CheckedChanged(sender As Object, e As EventArgs) Handles rb_SinRelacion.CheckedChanged

        'VALIDAR SI SE PUEDE O NO CAMBIAR:

        If rb_ConRelacion.Checked = True And RadioButton3.Checked = True Then
            ' This is the same guard as in the RadioButton4 handler; rb_SinRelacion is forced back
            ' so the related view cannot be combined with RadioButton3.
            MsgBox("No se puede consultar relaciones ya asignadas y modificar manualmente, primero desenlace una relación y después modifique manualmente")
            rb_SinRelacion.Checked = True
            Exit Sub
        End If

        'ALTERNO LOS PANELES:

        If rb_SinRelacion.Checked = True Then

            ' In the unrelated view both grids are reloaded with @relacionado 0, so a history row
            ' and an asset can be paired.
            pnl_Derecho.Enabled = True
            pnl_Derecho.BackColor = Color.White

            LlenarPanel1()
            LlenarPanel2()

            LimpiarSelecciones()

        Else

            ' In the related view only history entries are listed, with @relacionado 1. The asset
            ' grid is emptied because unlinking (CmdEliminar) uses only the history selection.
            pnl_Derecho.Enabled = False
            pnl_Derecho.BackColor = Color.LightGray

            LlenarPanel1()
            LimpiarPanel2()

            LimpiarSelecciones()
        End If
    End Sub

    'LIMPIAR LOS DGV
    Private Sub LimpiarPanel1()
        txt_DescripcionConta.Clear()
        ' DataSource is released first because a WinForms grid does not allow Rows.Clear while it
        ' is bound.
        DGV_Contabilidad.DataSource = Nothing
        DGV_Contabilidad.Rows.Clear()
    End Sub

    Private Sub LimpiarPanel2()
        txt_DescripcionAF.Clear()
        ' Resetting the type filter to the first item can raise SelectedIndexChanged, which
        ' reloads the asset grid.
        cmb_TipoAF.SelectedIndex = 0
        DGV_AF.DataSource = Nothing
        DGV_AF.Rows.Clear()
    End Sub

    ' ----- CONSULTAS -----

    'LLENAR ARRANQUE
    Private Sub Consultas()

        ' @tipo 10 asks the procedure for the asset type list; the other inputs are sent as blank
        ' or zero, and @iError and @msg are filled back as outputs.
        Dim sp_actFechaValor As New Dictionary(Of String, Object) From {
            {"nameProcedure", "acf.Consulta_RelacionAF_Contabilidad"},
            {"@tipo", 10},
            {"@descripcion", ""},
            {"@relacionado", 0},
            {"@iError", 0},
            {"@msg", ""}
            }

        Dim resultado As DataTable = _Consulta.GetConsultaSP(sp_actFechaValor)

        ' Every call in this form follows the same rule: a nonzero @iError shows @msg and abandons
        ' the rest of the method.
        If CInt(sp_actFechaValor("@iError")) <> 0 Then
            Dim ex As String = sp_actFechaValor("@msg").ToString()
            MsgBox("Error en el procedimiento almacenado: " & ex, MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If

        ' The type combo is bound before the grids load because LlenarPanel2 reads its selected
        ' row. With no rows the combo stays unbound and LlenarPanel2 falls back to type 1.
        If resultado.Rows.Count >= 1 Then
            cmb_TipoAF.DataSource = resultado
            cmb_TipoAF.ValueMember = "ID_TipoAF"
            cmb_TipoAF.DisplayMember = "Nombre"
        End If

        ' The order is branches, then the history grid, then the asset grid, all built from the
        ' freshly bound combos.
        LlenarSucursales()
        LlenarPanel1()
        LlenarPanel2()
    End Sub

    'LLENAR SUCURSALES
    Private Sub LlenarSucursales()
        ' @tipo 11 returns the branch list.
        Dim sp_actFechaValor As New Dictionary(Of String, Object) From {
            {"nameProcedure", "acf.Consulta_RelacionAF_Contabilidad"},
            {"@tipo", 11},
            {"@descripcion", ""},
            {"@relacionado", 0},
            {"@iError", 0},
            {"@msg", ""}
            }

        Dim resultado As DataTable = _Consulta.GetConsultaSP(sp_actFechaValor)

        If CInt(sp_actFechaValor("@iError")) <> 0 Then
            Dim ex As String = sp_actFechaValor("@msg").ToString()
            MsgBox("Error en el procedimiento almacenado: " & ex, MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If

        If resultado.Rows.Count >= 1 Then
            cmb_Sucursal.DataSource = resultado
            cmb_Sucursal.ValueMember = "id_sucursal"
            ' Value and display both use id_sucursal, so cmb_Sucursal.Text is the branch id
            ' itself; that is what manual mode sends and what ObtenerSeleccionGrid1 writes back
            ' from the "Sucursal" cell.
            cmb_Sucursal.DisplayMember = "id_sucursal"
        End If
    End Sub

    'LLENAR DGV POR RECEPCION DE CONTABILIDAD
    Private Sub LlenarPanel1()
        ' The grid is emptied up front so that a failed or empty query leaves no stale rows
        ' behind.
        DGV_Contabilidad.DataSource = Nothing
        DGV_Contabilidad.Rows.Clear()

        ' @tipo 0 lists history entries. @descripcion carries the filter text, which reruns this
        ' query on every keystroke, and @relacionado is 0 in the unrelated view and 1 otherwise.
        Dim sp_actFechaValor As New Dictionary(Of String, Object) From {
             {"nameProcedure", "acf.Consulta_RelacionAF_Contabilidad"},
             {"@tipo", 0},
             {"@descripcion", txt_DescripcionConta.Text},
             {"@relacionado", IIf(rb_SinRelacion.Checked = True, 0, 1)},
             {"@iError", 0},
             {"@msg", ""}
             }

        Dim resultado As DataTable = _Consulta.GetConsultaSP(sp_actFechaValor)

        If CInt(sp_actFechaValor("@iError")) <> 0 Then
            Dim ex As String = sp_actFechaValor("@msg").ToString()
            MsgBox("Error en el procedimiento almacenado: " & ex, MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If

        ' With zero rows the grid stays empty and ShowHideColumns is skipped.
        If resultado.Rows.Count >= 1 Then
            DGV_Contabilidad.DataSource = resultado
            ShowHideColumns(1)

        End If
    End Sub

    'LLENAR TODOS LOS ACTIVOS FIJOS POR EL TIPO A SELECCIONAR O LOS GASTOS
    Private Sub LlenarPanel2()
        DGV_AF.DataSource = Nothing
        DGV_AF.Rows.Clear()
        Dim DatoTemp As Integer

        ' The selected type's ID_TipoAF is sent as @tipo, the same parameter that selects queries
        ' 0, 10, 11 and 12 elsewhere; for example a selected row with ID_TipoAF 3 sends @tipo 3.
        If cmb_TipoAF.SelectedValue IsNot Nothing Then
            DatoTemp = CInt(CType(cmb_TipoAF.SelectedItem, DataRowView)("ID_TipoAF"))
        Else
            ' When nothing is selected in the type combo, type 1 is used.
            DatoTemp = 1
        End If

        Dim sp_actFechaValor As New Dictionary(Of String, Object) From {
             {"nameProcedure", "acf.Consulta_RelacionAF_Contabilidad"},
             {"@tipo", DatoTemp},
             {"@descripcion", txt_DescripcionAF.Text},
             {"@relacionado", IIf(rb_SinRelacion.Checked = True, 0, 1)},
             {"@iError", 0},
             {"@msg", ""}
             }

        Dim resultado As DataTable = _Consulta.GetConsultaSP(sp_actFechaValor)

        If CInt(sp_actFechaValor("@iError")) <> 0 Then
            Dim ex As String = sp_actFechaValor("@msg").ToString()
            MsgBox("Error en el procedimiento almacenado: " & ex, MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If

        ' Only a non-empty result is bound, and only then are its key columns hidden.
        If resultado.Rows.Count >= 1 Then
            DGV_AF.DataSource = resultado
            ShowHideColumns(2)
        End If

    End Sub

    'EJECUTAR LA CONDICION PARA PONER EL ENCABEZADO INVISIBLE POR BASE DE DATA GRID QUE SE RECIBA:
    'OPCION PARA DGV_CONTABILIDAD = 1
    'OPCION PARA DGV_AF = 2
    Private Sub ShowHideColumns(ByVal opc As Integer)
        ' The column names must match the headers returned by the procedure. Hidden columns such
        ' as "ID", "Identificador" and "TipoAF" are still read by ObtenerSeleccionGrid1,
        ' ObtenerSeleccionGrid2 and ValidarDatos.
        If opc = 1 Then
            If DGV_Contabilidad.Rows.Count > 0 Then
                Me.DGV_Contabilidad.Columns("ID").Visible = False
                Me.DGV_Contabilidad.Columns("Meses Depreciaciados").Visible = False
                Me.DGV_Contabilidad.Columns("Tope Meses").Visible = False
                Me.DGV_Contabilidad.Columns("Depreciación Anual").Visible = False
                Me.DGV_Contabilidad.Columns("Depreciación Mensual").Visible = False
            End If
        End If

        If opc = 2 Then
            If DGV_AF.Rows.Count > 0 Then
                Me.DGV_AF.Columns("TipoAF").Visible = False
                Me.DGV_AF.Columns("Identificador").Visible = False
            End If
        End If
    End Sub

    'BOTON DE SALIR DEL FORMULARIO

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

    'BOTON PARA ELIMINAR EL REGISTRO SEÑALADO POR EL ID RECIBIDO:

    Private Sub CmdEliminar_Click(sender As Object, e As EventArgs) Handles CmdEliminar.Click

        'VALIDAR SI SE PUEDE O NO CAMBIAR:

        If rb_ConRelacion.Checked = False Then
            ' Unlinking works only on rows that already have a relation, which are listed when
            ' rb_ConRelacion is checked.
            MsgBox("Se necesita seleccionar 'Registros con relación' para poder deshacer una relación")
            Exit Sub
        End If

        'VALIDAR SI SE HA SELECCIONADO ALGO

        If ValidarDatos(1) = True Then
            Dim dataGridView As DataGridView = DGV_Contabilidad
            ' Index 0 exists here because ValidarDatos has just confirmed a single selected row.
            Dim selectedRow As DataGridViewRow = dataGridView.SelectedRows(0)

            Dim TextoTemp As String = selectedRow.Cells("Descripcion").Value.ToString()

            If MessageBox.Show($"¿Estás seguro de que deseas eliminar la relación del histórico '{TextoTemp.ToUpper}'?", "Confirmación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If

            'LUEGO DE PREGUNTAR, VALIDE CUANDO TERMINE DE CONFIRMAR SI FALTO SELECCIONAR
            If ValidarDatos(1) = False Then
                Exit Sub
            End If

            'EJECUTO LA ACCION
            Dim sp_actFechaValor As New Dictionary(Of String, Object) From {
                        {"nameProcedure", "acf.ABC_RelacionAF_Contabilidad"},
                        {"@tipo", 2},
                        {"@idHistorico", IdHistorico},
                        {"@idAf", 0},
                        {"@idTipo", 0},
                        {"@iError", 0},
                        {"@msg", ""}
                        }

            ' Action @tipo 2 removes the relation of IdHistorico; the asset keys are sent as 0 and
            ' the returned table is ignored.
            _Consulta.GetConsultaSP(sp_actFechaValor)

            If CInt(sp_actFechaValor("@iError")) <> 0 Then
                Dim ex As String = sp_actFechaValor("@msg").ToString()
                MsgBox("Error en el procedimiento almacenado: " & ex, MsgBoxStyle.Critical, "Error")
                Exit Sub
            End If

            ' Both grids are reloaded so the unlinked entry leaves the related list, and then the
            ' stored keys are cleared.
            LlenarPanel1()
            LlenarPanel2()
            LimpiarSelecciones()
        End If

    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click

        'VALIDAR SI SE PUEDE O NO CAMBIAR:
        If rb_ConRelacion.Checked = True Then
            MsgBox("Se necesita seleccionar 'Registros sin relación' para poder deshacer una relación")
            Exit Sub
        End If

        'Declaro el datatable fijo que se necesita para mandar a la base de datos

        Dim IduTemp As New DataTable()
        IduTemp.Columns.Add("Campo1")
        IduTemp.Columns.Add("Campo2")
        IduTemp.Columns.Add("Campo3")
        IduTemp.Columns.Add("Campo4")
        IduTemp.Columns.Add("Campo5")

        'SI ESTA EN MODO RELACIONAR:

        If RadioButton4.Checked = True Then

            'VALIDAR DATOS 
            If ValidarDatos(3) = False Then
                Exit Sub
            End If
            Dim selectedRow1 As DataGridViewRow = DGV_Contabilidad.SelectedRows(0)
            Dim selectedRow2 As DataGridViewRow = DGV_AF.SelectedRows(0)

            Dim TextoTemp1 As String = selectedRow1.Cells("Descripcion").Value.ToString()
            ' The asset grid's description column is spelled "Descripción" with an accent, while
            ' the history grid's is "Descripcion"; each must match its own result set.
            Dim TextoTemp2 As String = selectedRow2.Cells("Descripción").Value.ToString()

            If MessageBox.Show($"¿Estás seguro de que deseas relacionar el histórico de '{TextoTemp1.ToUpper}' con '{TextoTemp2.ToUpper}'?", "Confirmación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If

            'EJECUTO LA ACCION
            Dim sp_actFechaValor As New Dictionary(Of String, Object) From {
                        {"nameProcedure", "acf.ABC_RelacionAF_Contabilidad"},
                        {"@tipo", 1},
                        {"@idHistorico", IdHistorico},
                        {"@idAf", IdAf},
                        {"@idTipo", IdTipo},
                        {"@tablaInsert", IduTemp},
                        {"@iError", 0},
                        {"@msg", ""}
                        }

            _Consulta.GetConsultaSP(sp_actFechaValor)

            If CInt(sp_actFechaValor("@iError")) <> 0 Then
                Dim ex As String = sp_actFechaValor("@msg").ToString()
                MsgBox("Error en el procedimiento almacenado: " & ex, MsgBoxStyle.Critical, "Error")
                Exit Sub
            End If

            ' Both grids are reloaded because the paired history row and asset both leave the
            ' unrelated lists.
            LlenarPanel1()
            LlenarPanel2()
            LimpiarSelecciones()
        Else

            'SI ESTA EN MODO MANUAL:

            'VALIDAR DATOS 
            If ValidarDatos(2) = False Then
                Exit Sub
            End If

            'si los textbox están vacíos

            'VALIDAR SI FALTA INFORMACION A NIVEL DE CAPTURA, ES DECIR, SI LOS COMBOS TIENEN INFORMACION SELECCIONADA EN LA BASE DE DATOS PARA ENVIAR:

            If String.IsNullOrWhiteSpace(cmb_Sucursal.Text) OrElse
               String.IsNullOrWhiteSpace(txt_MOIUnitario.Text) OrElse
               String.IsNullOrWhiteSpace(txt_DepreciacionPorcentaje.Text) OrElse
               String.IsNullOrWhiteSpace(txt_MesesDepreciados.Text) OrElse
               String.IsNullOrWhiteSpace(txt_TotalDepreciado.Text) Then
                MsgBox("Información faltante...")
                Exit Sub
            End If

            ' The values are added as raw text, so a total formatted by calularDMensual, such as
            ' "1,234.50", is sent exactly as shown.
            IduTemp.Rows.Add(cmb_Sucursal.Text,
                             txt_MOIUnitario.Text,
                             txt_DepreciacionPorcentaje.Text,
                             txt_MesesDepreciados.Text,
                             txt_TotalDepreciado.Text)

            ' IdAf and IdTipo were already set by ValidarDatos(2); this row is read only for the
            ' confirmation text.
            Dim selectedRow2 As DataGridViewRow = DGV_AF.SelectedRows(0)
            Dim TextoTemp2 As String = selectedRow2.Cells("Descripción").Value.ToString()

            If MessageBox.Show($"¿Estás seguro de que deseas relacionar el AF '{TextoTemp2.ToUpper}' con el registro manual?", "Confirmación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If

            'EJECUTO LA ACCION
            Dim sp_actFechaValor As New Dictionary(Of String, Object) From {
                        {"nameProcedure", "acf.ABC_RelacionAF_Contabilidad"},
                        {"@tipo", 3},
                        {"@idHistorico", 0},
                        {"@idAf", IdAf},
                        {"@idTipo", IdTipo},
                        {"@tablaInsert", IduTemp},
                        {"@iError", 0},
                        {"@msg", ""}
                        }

            _Consulta.GetConsultaSP(sp_actFechaValor)

            If CInt(sp_actFechaValor("@iError")) <> 0 Then
                Dim ex As String = sp_actFechaValor("@msg").ToString()
                MsgBox("Error en el procedimiento almacenado: " & ex, MsgBoxStyle.Critical, "Error")
                Exit Sub
            End If

            ' Only the asset grid is reloaded, since the history grid stays empty in manual mode.
            LlenarPanel2()
            LimpiarSelecciones()


        End If
    End Sub

    'BOTON DE MARCAR EL HISTORICO COMO NO ENCONTRADO
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        'VALIDAR QUE NO TIENE ALTERNATIVA MANUAL SELECCIONADA
        If RadioButton3.Checked = True Then
            ' Marking an entry as not found needs a history row, which the RadioButton3 mode does
            ' not list.
            MsgBox("No puede tener seleccionada una relación manual al marcar un histórico como 'No encontrado'")
            Exit Sub
        End If

        'VALIDAR QUE TIENE SELECCIONADO 'registros sin relación'
        If rb_SinRelacion.Checked = False Then
            ' Only entries that are not yet related can be marked as not found.
            MsgBox("Se necesita seleccionar 'Registros sin relación' para poder actualizar el registro")
            Exit Sub
        End If

        'VALIDAR SI SE HA SELECCIONADO ALGO

        If ValidarDatos(1) = True Then
            Dim dataGridView As DataGridView = DGV_Contabilidad
            Dim selectedRow As DataGridViewRow = dataGridView.SelectedRows(0)

            Dim TextoTemp As String = selectedRow.Cells("Descripcion").Value.ToString()

            If MessageBox.Show($"¿Estás seguro de que deseas marcar la relación del histórico '{TextoTemp.ToUpper}' como no encontrada?", "Confirmación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If

            'LUEGO DE PREGUNTAR, VALIDE CUANDO TERMINE DE CONFIRMAR SI FALTO SELECCIONAR
            If ValidarDatos(1) = False Then
                LimpiarSelecciones()
                Exit Sub
            End If

            'EJECUTO LA ACCION
            Dim sp_actFechaValor As New Dictionary(Of String, Object) From {
                        {"nameProcedure", "acf.ABC_RelacionAF_Contabilidad"},
                        {"@tipo", 4},
                        {"@idHistorico", IdHistorico},
                        {"@idAf", 0},
                        {"@idTipo", 0},
                        {"@iError", 0},
                        {"@msg", ""}
                        }

            _Consulta.GetConsultaSP(sp_actFechaValor)

            If CInt(sp_actFechaValor("@iError")) <> 0 Then
                Dim ex As String = sp_actFechaValor("@msg").ToString()
                MsgBox("Error en el procedimiento almacenado: " & ex, MsgBoxStyle.Critical, "Error")
                Exit Sub
            End If

            ' Only the history grid is reloaded, because the marked entry drops out of the
            ' unrelated list and the asset grid is unaffected.
            LlenarPanel1()
            LimpiarSelecciones()

            LimpiarSelecciones()
        End If

    End Sub

    'MOSTRAR OBJETOS DEL GRID CONTABILIDAD:
    Private Sub DGV_Contabilidad_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV_Contabilidad.CellClick
        ' CellClick and CellContentClick can both fire for one click; ObtenerSeleccionGrid1 only
        ' copies values, so running it twice gives the same result.
        ObtenerSeleccionGrid1()
    End Sub

    Private Sub DGV_Contabilidad_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV_Contabilidad.CellContentClick
        ObtenerSeleccionGrid1()
    End Sub


    'MOSTRAR OBJETOS DEL GRID AF:
    Private Sub DGV_AF_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV_AF.CellClick
        ' Both click events update IdAf and IdTipo from the selected asset row.
        ObtenerSeleccionGrid2()
    End Sub

    Private Sub DGV_AF_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV_AF.CellContentClick
        ObtenerSeleccionGrid2()
    End Sub

    Private Sub ObtenerSeleccionGrid1()
        ' Values are copied only when exactly one row is selected; otherwise the boxes and keys
        ' keep their previous values.
        If DGV_Contabilidad.SelectedRows.Count = 1 Then
            Dim selectedRow As DataGridViewRow = DGV_Contabilidad.SelectedRows(0)

            ' Writing MOI and percent raises their TextChanged events, but calularDMensual acts
            ' only when RadioButton3 is checked, so here the total comes from the row's
            ' "Depreciación Mensual" cell.
            txt_MOIUnitario.Text = selectedRow.Cells("MOI Unitario").Value.ToString()
            txt_DepreciacionPorcentaje.Text = selectedRow.Cells("Depreciación %").Value.ToString()
            txt_MesesDepreciados.Text = selectedRow.Cells("Meses Depreciaciados").Value.ToString()
            cmb_Sucursal.Text = selectedRow.Cells("Sucursal").Value.ToString()
            txt_TotalDepreciado.Text = selectedRow.Cells("Depreciación Mensual").Value.ToString()
            IdHistorico = CInt(selectedRow.Cells("ID").Value.ToString())
        End If
    End Sub


    Private Sub ObtenerSeleccionGrid2()
        If DGV_AF.SelectedRows.Count = 1 Then
            Dim selectedRow As DataGridViewRow = DGV_AF.SelectedRows(0)
            ' Both keys come from columns hidden by ShowHideColumns(2).
            IdAf = CInt(selectedRow.Cells("Identificador").Value.ToString())
            IdTipo = CInt(selectedRow.Cells("TipoAF").Value.ToString())
        End If
    End Sub

    '----- VALIDAR SELECCION -----

    Private Function ValidarDatos(ByVal Valicaciones As Integer) As Boolean
        'Function para validar que haya seleciones en los dos grids, 
        'parametro de salida referente a los ID
        'OPCIONES PARA VERIFICAR: 1= Seleccion de contabilidad, 2= seleccion AF, 3 = todo
        Try

            ' Option 1 checks history, 2 checks assets and 3 checks both. For example, with 3, one
            ' history row and no asset row, IdHistorico is updated, the asset message appears and
            ' the result is False.
            If Valicaciones = 1 Or Valicaciones = 3 Then
                If DGV_Contabilidad.SelectedRows.Count = 1 Then
                    Dim selectedRow1 As DataGridViewRow = DGV_Contabilidad.SelectedRows(0)
                    IdHistorico = CInt(selectedRow1.Cells("ID").Value.ToString())
                Else
                    MsgBox("No hay selección en el histórico de contabilidad")
                    Return False
                End If
            End If

            If Valicaciones = 2 Or Valicaciones = 3 Then
                If DGV_AF.SelectedRows.Count = 1 Then
                    Dim selectedRow2 As DataGridViewRow = DGV_AF.SelectedRows(0)
                    IdAf = CInt(selectedRow2.Cells("Identificador").Value.ToString())
                    IdTipo = CInt(selectedRow2.Cells("TipoAF").Value.ToString())
                Else
                    MsgBox("No hay selección en el Activo Fijo")
                    Return False
                End If
            End If

            Return True
        Catch ex As Exception
            MsgBox("Error al recuperar la seleccion: " & ex.Message)
            Return False
        End Try
    End Function

    Private Sub LimpiarSelecciones()
        ' All three keys return to 0, the amount boxes are cleared and the branch combo goes back
        ' to its first item when it has one.
        IdHistorico = 0
        IdAf = 0
        IdTipo = 0
        txt_MOIUnitario.Clear()
        txt_DepreciacionPorcentaje.Clear()
        txt_MesesDepreciados.Clear()
        txt_TotalDepreciado.Clear()
        If cmb_Sucursal.Items.Count > 0 Then
            cmb_Sucursal.SelectedIndex = 0
        End If
    End Sub

    '----- CASILLAS -----

    'EVENTO DE KEY PRESS PARA MOI UNITARIO
    Private Sub txt_MOIUnitario_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_MOIUnitario.KeyPress
        ' Only digits, "." and "," get through, plus backspace via Chr(Keys.Back); other typed
        ' characters are swallowed. Text set by code, as in ObtenerSeleccionGrid1, does not pass
        ' through this filter.
        If Char.IsDigit(e.KeyChar) = False AndAlso e.KeyChar <> "." AndAlso e.KeyChar <> "," AndAlso e.KeyChar <> Chr(Keys.Back) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txt_DepreciacionPorcentaje_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_DepreciacionPorcentaje.KeyPress
        If Char.IsDigit(e.KeyChar) = False AndAlso e.KeyChar <> "." AndAlso e.KeyChar <> "," AndAlso e.KeyChar <> Chr(Keys.Back) Then
            'Esta funcion sirve para ingresar una coma, punto o borrar en los datos ingresados, se utiliza Chr para identificar el caracter a escribir o a borrar
            e.Handled = True
        End If
    End Sub

    Private Sub txt_MesesDepreciados_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_MesesDepreciados.KeyPress
        If Char.IsDigit(e.KeyChar) = False AndAlso e.KeyChar <> "." AndAlso e.KeyChar <> "," AndAlso e.KeyChar <> Chr(Keys.Back) Then
            'Esta funcion sirve para ingresar una coma, punto o borrar en los datos ingresados, se utiliza Chr para identificar el caracter a escribir o a borrar
            e.Handled = True
        End If
    End Sub

    Private Sub txt_TotalDepreciado_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_TotalDepreciado.KeyPress
        If Char.IsDigit(e.KeyChar) = False AndAlso e.KeyChar <> "." AndAlso e.KeyChar <> "," AndAlso e.KeyChar <> Chr(Keys.Back) Then
            'Esta funcion sirve para ingresar una coma, punto o borrar en los datos ingresados, se utiliza Chr para identificar el caracter a escribir o a borrar
            e.Handled = True
        End If
    End Sub

    'CALCULAR CON BASE EN AF SELECCIONADO
    Private Sub calularDMensual()
        ' The total is computed only when RadioButton3 is checked and both inputs are present; in
        ' relating mode it comes from the history row.
        If RadioButton3.Checked = True Then
            If Not String.IsNullOrWhiteSpace(txt_MOIUnitario.Text) Then
                If Not String.IsNullOrWhiteSpace(txt_DepreciacionPorcentaje.Text) Then
                    ' Monthly depreciation is the unit cost times the yearly rate over twelve
                    ' months. For example, MOI 12000 at 10 gives 12000 * (10 * 0.01) / 12 =
                    ' 100.00. Double.TryParse follows the current culture, so whether "." or "," is
                    ' read as the decimal separator depends on the machine.
                    Dim tempMOI As Double
                    Dim tempPorcentaje As Double
                    ' If either value fails to parse, the total keeps its previous text.
                    If Double.TryParse(txt_MOIUnitario.Text, tempMOI) AndAlso Double.TryParse(txt_DepreciacionPorcentaje.Text, tempPorcentaje) Then
                        Dim tempTotalDepreciado As Double = tempMOI * (tempPorcentaje * 0.01) / 12
                        ' N2 uses the current culture, so 1234.5 is shown as "1,234.50" under an
                        ' English culture.
                        txt_TotalDepreciado.Text = tempTotalDepreciado.ToString("N2")
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The total is recomputed on every edit of MOI or percent.
    ''' </summary>
    Private Sub txt_MOIUnitario_TextChanged(sender As Object, e As EventArgs) Handles txt_MOIUnitario.TextChanged
        calularDMensual()
    End Sub

    Private Sub txt_DepreciacionPorcentaje_TextChanged(sender As Object, e As EventArgs) Handles txt_DepreciacionPorcentaje.TextChanged
        calularDMensual()
    End Sub

    '----- EXPORTAR A EXCEL -----

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' The modal opens before the query and CancelarModal closes it on each of the three exits
        ' below.
        _CargaModal.IniciarModal(2)
        ' @tipo 12 returns the export data, using the same description filter and related or
        ' unrelated state as the history grid.
        Dim sp_actFechaValor As New Dictionary(Of String, Object) From {
             {"nameProcedure", "acf.Consulta_RelacionAF_Contabilidad"},
             {"@tipo", 12},
             {"@descripcion", txt_DescripcionConta.Text},
             {"@relacionado", IIf(rb_SinRelacion.Checked = True, 0, 1)},
             {"@iError", 0},
             {"@msg", ""}
             }

        Dim resultado As DataTable = _Consulta.GetConsultaSP(sp_actFechaValor)

        If CInt(sp_actFechaValor("@iError")) <> 0 Then
            Dim ex As String = sp_actFechaValor("@msg").ToString()
            _CargaModal.CancelarModal()
            MsgBox("Error en la consulta del compulsa: " & ex, MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If

        ' Only a non-empty result is exported; with no rows the modal just closes.
        If resultado.Rows.Count >= 1 Then
            _Consulta.Exporta_a_Excel_DT(resultado)
            _CargaModal.CancelarModal()
            Exit Sub
        End If

        _CargaModal.CancelarModal()

    End Sub
End Class
