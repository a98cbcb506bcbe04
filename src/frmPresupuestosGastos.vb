Public Class frmPresupuestosGastos
    Private consultaGenerica As New consultaGeneralGastos
    ''' <summary>
    ''' Zero means no budget is chosen; cmdConsultar, the reload in CmdAceptar_Click and
    ''' Enablebotones all test for it.
    ''' </summary>
    Private idPresupuesto As Integer = 0
    Private Sub frmPresupuestosGastos_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' When the value changes, this raises nupd_ValueChanged, which fills TxtEjercicio and
        ' loads the first list; Enablebotones later parses TxtEjercicio and relies on that having
        ' happened.
        nupd.Value = DateTime.Now.Year
    End Sub

    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        Try
            ' Reinicia el ID antes de cargar nuevos datos
            idPresupuesto = 0
            ' Elimina completamente las columnas existentes en el DataGridView
            Me.GridGral.DataSource = Nothing
            Me.GridGral.Rows.Clear()
            ' Columns are dropped as well, so a result with a different shape replaces the old
            ' columns instead of being added to them.
            Me.GridGral.Columns.Clear()


            ' Because idPresupuesto was just reset, the list query always sends 0 for
            ' @IdPresupuesto.
            Dim parametros As New Dictionary(Of String, Object) From {
                {"nameProcedure", "dbo.spr_consultaCargaPresupuestosGastos"},
                {"@Ejercicio", nupd.Value},
                {"@Tipo", IIf(rdb_Sucursal.Checked, "SUCURSAL", "EMPLEADO")},
                {"@IdPresupuesto", idPresupuesto},
                {"@opc", 1},
                {"@usuario", Glb_Usuario}
            }
            Dim dt As DataTable = consultaGenerica.GetConsultaSP(parametros)
            ' Verifica si la consulta trajo filas
            If dt.Rows.Count > 0 Then
                Me.GridGral.DataSource = dt
            Else
                Me.GridGral.DataSource = Nothing
                Me.GridGral.Rows.Clear()
            End If
        Catch ex As Exception
            ' On failure the grid is fully emptied so no stale list remains visible behind the
            ' message.
            Me.GridGral.DataSource = Nothing
            Me.GridGral.Rows.Clear()
            Me.GridGral.Columns.Clear()
            MsgBox("Error: " & ex.Message)
        End Try
    End Sub

    Private Sub nupd_ValueChanged(sender As Object, e As EventArgs) Handles nupd.ValueChanged
        TxtEjercicio.Text = nupd.Value.ToString
        ' Any year change reloads the list at once, and the year text kept here is what
        ' Enablebotones compares against the current year.
        cmdRefrescar_Click(Nothing, Nothing)
    End Sub
    Private Sub GridGral_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridGral.CellDoubleClick
        If e.RowIndex >= 0 Then ' Verifica que el clic sea en una fila válida
            ' Obtiene el ID del presupuesto de la primera celda (columna 0) de la fila seleccionada
            Dim idPresupuesto = GridGral.Rows(e.RowIndex).Cells(0).Value

            ' Stores the chosen ID so that cmdConsultar, CmdAceptar_Click and Enablebotones see
            ' the same selection.
            Me.idPresupuesto = idPresupuesto.ToString
            Try
                ' Elimina completamente las columnas existentes en el DataGridView
                Me.dgvDetalle.DataSource = Nothing
                Me.dgvDetalle.Rows.Clear()
                Me.dgvDetalle.Columns.Clear()

                ' Parámetros para el procedimiento almacenado
                Dim parametrosDetalle As New Dictionary(Of String, Object) From {
                {"nameProcedure", "dbo.spr_consultaCargaPresupuestosGastos"},
                {"@Ejercicio", nupd.Value},
                {"@Tipo", IIf(rdb_Sucursal.Checked, "SUCURSAL", "EMPLEADO")},
                {"@IdPresupuesto", Me.idPresupuesto},
                {"@opc", 2},
                {"@usuario", Glb_Usuario}
            }

                Dim dt As DataTable = consultaGenerica.GetConsultaSP(parametrosDetalle)
                ' Verifica si la consulta trajo filas
                If dt.Rows.Count > 0 Then
                    dgvDetalle.DataSource = dt

                    If rdb_Sucursal.Checked Then
                        ' Column 3 is hidden for SUCURSAL and shown for EMPLEADO. The index is
                        ' positional, so it depends on the column order the procedure returns.
                        dgvDetalle.Columns(3).Visible = False
                    Else
                        dgvDetalle.Columns(3).Visible = True
                    End If

                    ' Shows the SumImportes total with two decimals and group separators; for
                    ' example, 1234.5 displays as 1,234.50 under an English culture.
                    lblNumRegistro.Text = SumImportes.ToString("N2")
                Else
                    dgvDetalle.DataSource = Nothing
                    dgvDetalle.Rows.Clear()
                End If
                ' Moving to tab 1 raises SStab_SelectedIndexChanged, which re-evaluates the
                ' buttons now that idPresupuesto is set.
                SStab.SelectedIndex = 1
            Catch ex As Exception
                dgvDetalle.DataSource = Nothing
                dgvDetalle.Rows.Clear()
                dgvDetalle.Columns.Clear()
                MsgBox("Error: " & ex.Message)
            End Try
        End If
    End Sub

    Private Sub dgvDetalle_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDetalle.CellDoubleClick
        ' An employee line of an EMPLEADO budget opens the litres of that employee in the budget's year.
        If e.RowIndex >= 0 AndAlso rdb_Empleado.Checked Then
            Dim frm As New FrmLitrosPrespuestosGts
            ' The employee key is read by the column name Suc_Emp, so the detail result must keep
            ' that column name.
            frm.EmpleadoSelLtr = dgvDetalle.Rows(e.RowIndex).Cells("Suc_Emp").Value.ToString
            frm.Ejercicio = Convert.ToInt32(nupd.Value)
            frm.ShowDialog()
        End If
    End Sub

    Private Sub CmdCancela_Click(sender As Object, e As EventArgs) Handles CmdCancela.Click
        ' Selecting tab 0 makes SStab_SelectedIndexChanged clear the selection and detail and
        ' disable the buttons. The explicit clears below cover the case where tab 0 was already
        ' selected and no change event fires.
        SStab.SelectedIndex = 0
        Me.idPresupuesto = 0
        Me.dgvDetalle.DataSource = Nothing
        Me.dgvDetalle.Rows.Clear()
        Me.dgvDetalle.Columns.Clear()
        cmdRefrescar_Click(Nothing, Nothing)
    End Sub

    Private Sub rdb_Sucursal_CheckedChanged(sender As Object, e As EventArgs) Handles rdb_Sucursal.CheckedChanged
        ' CheckedChanged fires both when this button becomes checked and when it becomes
        ' unchecked, so switching to the employee option also reloads the list through this
        ' handler.
        cmdRefrescar_Click(Nothing, Nothing)
    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub

    Private Sub cmdExportarXLS2_Click(sender As Object, e As EventArgs) Handles cmdExportarXLS2.Click
        ' Exports whatever the detail grid currently shows, including rows loaded after an import.
        consultaGenerica.ExportarGridAExcelConFormaTablaFixDecimales(dgvDetalle)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Me.dgv_Plantilla.DataSource = Nothing
            Me.dgv_Plantilla.Rows.Clear()
            Me.dgv_Plantilla.Columns.Clear()

            Dim opc As Integer = 3

            If rdb_Sucursal.Checked Then
                opc = 3
            Else
                opc = 4
            End If

            Dim parametros As New Dictionary(Of String, Object) From {
                {"nameProcedure", "dbo.spr_consultaCargaPresupuestosGastos"},
                {"@Ejercicio", nupd.Value},
                {"@Tipo", IIf(rdb_Sucursal.Checked, "SUCURSAL", "EMPLEADO")},
                {"@IdPresupuesto", 0},
                {"@opc", opc},
                {"@usuario", Glb_Usuario}
            }
            Dim dt As DataTable = consultaGenerica.GetConsultaSP(parametros)
            ' Verifica si la consulta trajo filas
            If dt.Rows.Count > 0 Then
                Me.dgv_Plantilla.DataSource = dt
                ' The export reads the grid, so the data must be bound before this call and
                ' cleared only after it.
                consultaGenerica.ExportarGridAExcelConFormaTablaFixDecimales(dgv_Plantilla)
                Me.dgv_Plantilla.DataSource = Nothing
                Me.dgv_Plantilla.Rows.Clear()
                Me.dgv_Plantilla.Columns.Clear()
            Else
                Me.dgv_Plantilla.DataSource = Nothing
                Me.dgv_Plantilla.Rows.Clear()
                Me.dgv_Plantilla.Columns.Clear()
            End If
            SStab.SelectedIndex = 1
        Catch ex As Exception
            Me.dgv_Plantilla.DataSource = Nothing
            Me.dgv_Plantilla.Rows.Clear()
            Me.dgv_Plantilla.Columns.Clear()
            MsgBox("Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A single click only records the row's ID for cmdConsultar; an empty first cell resets it to
    ''' 0, so that button then does nothing.
    ''' </summary>
    Private Sub GridGral_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridGral.CellClick
        If e.RowIndex >= 0 Then ' Verifica que el clic sea en una fila válida
            ' Obtiene el ID del presupuesto de la primera celda (columna 0) de la fila seleccionada
            Dim idPresupuesto = GridGral.Rows(e.RowIndex).Cells(0).Value
            If idPresupuesto Is Nothing Then
                Me.idPresupuesto = 0
            Else
                Me.idPresupuesto = idPresupuesto.ToString
            End If
        End If
    End Sub

    Private Sub cmdConsultar_Click(sender As Object, e As EventArgs) Handles cmdConsultar.Click
        Try
            ' Zero means no row was clicked, so the detail grid is left untouched.
            If Me.idPresupuesto = 0 Then
                Exit Sub
            End If
            ' Elimina completamente las columnas existentes en el DataGridView
            Me.dgvDetalle.DataSource = Nothing
            Me.dgvDetalle.Rows.Clear()
            Me.dgvDetalle.Columns.Clear()

            ' Parámetros para el procedimiento almacenado
            Dim parametrosDetalle As New Dictionary(Of String, Object) From {
                {"nameProcedure", "dbo.spr_consultaCargaPresupuestosGastos"},
                {"@Ejercicio", nupd.Value},
                {"@Tipo", IIf(rdb_Sucursal.Checked, "SUCURSAL", "EMPLEADO")},
                {"@IdPresupuesto", Me.idPresupuesto},
                {"@opc", 2},
                {"@usuario", Glb_Usuario}
            }

            Dim dt As DataTable = consultaGenerica.GetConsultaSP(parametrosDetalle)
            ' Verifica si la consulta trajo filas
            If dt.Rows.Count > 0 Then
                dgvDetalle.DataSource = dt
                If rdb_Sucursal.Checked Then
                    dgvDetalle.Columns(3).Visible = False
                Else
                    dgvDetalle.Columns(3).Visible = True
                End If
                lblNumRegistro.Text = SumImportes.ToString("N2")
            Else
                dgvDetalle.DataSource = Nothing
                dgvDetalle.Rows.Clear()
            End If
            SStab.SelectedIndex = 1
        Catch ex As Exception
            dgvDetalle.DataSource = Nothing
            dgvDetalle.Rows.Clear()
            dgvDetalle.Columns.Clear()
            MsgBox("Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the detail tab for tab 0 drops the chosen budget. Any tab change, in either
    ''' direction, then recomputes the buttons.
    ''' </summary>
    Private Sub SStab_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SStab.SelectedIndexChanged
        If SStab.SelectedIndex = 0 Then
            Me.idPresupuesto = 0
            Me.dgvDetalle.DataSource = Nothing
            Me.dgvDetalle.Rows.Clear()
            Me.dgvDetalle.Columns.Clear()
        End If
        Enablebotones()
    End Sub
    ''' <summary>
    ''' With no budget chosen, all four buttons are off. With one chosen, Button1, CmdCancela and
    ''' cmdExportarXLS2 are on, and CmdAceptar is on only when the year in TxtEjercicio is later
    ''' than the current year. A year one ahead enables it; the current year or a past one does not.
    ''' CInt throws if TxtEjercicio is empty or not numeric.
    ''' </summary>
    Public Sub Enablebotones()
        ' Define qué botones habilitar
        If Me.idPresupuesto <> 0 Then
            ' Solo habilitamos el botón de importar si el año actual es menor al ejercicio
            If CInt(TxtEjercicio.Text) > DateTime.Now.Year Then
                Button1.Enabled = True
                CmdCancela.Enabled = True
                CmdAceptar.Enabled = True
                cmdExportarXLS2.Enabled = True
            Else
                Button1.Enabled = True
                CmdCancela.Enabled = True
                CmdAceptar.Enabled = False
                cmdExportarXLS2.Enabled = True
            End If
        Else
            Button1.Enabled = False
            CmdCancela.Enabled = False
            CmdAceptar.Enabled = False
            cmdExportarXLS2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Creates a budget for the chosen year and type after checking the freshly loaded list for one
    ''' that already exists.
    ''' </summary>
    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click
        cmdRefrescar_Click(Nothing, Nothing)
        ' The request for a new budget must go out with ID 0.
        Me.idPresupuesto = 0
        For Each fila As DataGridViewRow In GridGral.Rows
            ' Saltar la fila nueva que está vacía (fila de entrada en modo edición)
            If fila.IsNewRow Then Continue For

            ' Verifica la columna del ejercicio (suponiendo que la columna 1 es Ejercicio)
            If CInt(fila.Cells(1).Value) = Convert.ToInt32(nupd.Value) Then
                ' When the second column of a row equals the chosen year, that row is selected and
                ' creation stops without calling the procedure.
                MessageBox.Show("¡Ya se tiene un presupuesto creado para el ejercicio " & nupd.Value.ToString & " de " &
                                IIf(rdb_Sucursal.Checked, "Sucursales", "Empleados") & "!")
                ' Posicionarse en esa fila (seleccionarla)
                fila.Selected = True
                Exit Sub
            End If
        Next

        Try
            ' Crear el DataTable de referencia
            Dim dtRef As New DataTable("CargaPregupuestoGastos")
            ' dtRef gets the column layout (Subcuenta, Suc_Emp and twelve Decimal month columns)
            ' but no rows, so dbo.spr_CargaPresupuestosGastos receives an empty table of that
            ' shape as @miTable.
            With dtRef.Columns
                .Add("Subcuenta", GetType(String))
                .Add("Suc_Emp", GetType(String))
                .Add("Enero", GetType(Decimal))
                .Add("Febrero", GetType(Decimal))
                .Add("Marzo", GetType(Decimal))
                .Add("Abril", GetType(Decimal))
                .Add("Mayo", GetType(Decimal))
                .Add("Junio", GetType(Decimal))
                .Add("Julio", GetType(Decimal))
                .Add("Agosto", GetType(Decimal))
                .Add("Septiembre", GetType(Decimal))
                .Add("Octubre", GetType(Decimal))
                .Add("Noviembre", GetType(Decimal))
                .Add("Diciembre", GetType(Decimal))
            End With
            Dim parametros As New Dictionary(Of String, Object) From {
                {"nameProcedure", "dbo.spr_CargaPresupuestosGastos"},
                {"@Usuario", Glb_Usuario},
                {"@IdPresupuesto", Me.idPresupuesto},
                {"@Ejercicio", nupd.Value},
                {"@TipoSE", IIf(rdb_Sucursal.Checked, "SUCURSAL", "EMPLEADO")},
                {"@opc", 1},
                {"@miTable", dtRef}
            }
            ' Any returned row counts as success and triggers a list reload; an empty result is
            ' reported as a creation error.
            Dim envioMasivoDT As DataTable = consultaGenerica.GetConsultaSP(parametros)

            If envioMasivoDT.Rows.Count() <= 0 Then
                MsgBox("Error en la creacion del presupuesto")
                Exit Sub
            Else
                MessageBox.Show("¡Presupuesto creado para el ejercicio " & nupd.Value.ToString & " de " &
                                IIf(rdb_Sucursal.Checked, "Sucursales", "Empleados") & "!")
                cmdRefrescar_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            MsgBox("Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sums the twelve month columns of every real row in dgvDetalle, taking them as the twelve
    ''' columns just before the last two. With 16 columns, nIni is 2 and nFin is 14, so indices 2
    ''' through 13 are added. With fewer than 14 columns, Exit Function returns the default 0. Empty
    ''' cells and values that don't parse as Decimal are skipped.
    ''' </summary>
    Private Function SumImportes() As Decimal
        Dim total As Decimal = 0
        Dim nColumnas As Integer = Me.dgvDetalle.Columns.Count
        ' Se fijan las columnas de tipo decimal (12 columnas de meses)
        If nColumnas < 14 Then
            Exit Function
        End If
        Dim nIni As Integer = nColumnas - 14
        Dim nFin As Integer = nColumnas - 2
        For Each row As DataGridViewRow In Me.dgvDetalle.Rows
            If Not row.IsNewRow Then
                For i As Integer = nIni To nFin - 1
                    Dim valor As Decimal
                    If row.Cells(i).Value IsNot Nothing AndAlso Decimal.TryParse(row.Cells(i).Value.ToString(), valor) Then
                        total += valor
                    End If
                Next
            End If
        Next
        Return total
    End Function

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        ' The import dialog is modal, so the reload below runs only after it closes.
        Dim frm As New FrmImporteExcelGastos
        frm.tipo = IIf(rdb_Sucursal.Checked, "SUCURSAL", "EMPLEADO") ' Asignar valor a la variable pública
        frm.ejercicio = Convert.ToInt32(nupd.Value)
        frm.ShowDialog()

        Try
            ' Without a chosen budget the dialog still opens, but nothing is reloaded afterwards.
            If Me.idPresupuesto = 0 Then
                Exit Sub
            End If
            ' Elimina completamente las columnas existentes en el DataGridView
            Me.dgvDetalle.DataSource = Nothing
            Me.dgvDetalle.Rows.Clear()
            Me.dgvDetalle.Columns.Clear()

            Dim parametrosDetalle As New Dictionary(Of String, Object) From {
                {"nameProcedure", "dbo.spr_consultaCargaPresupuestosGastos"},
                {"@Ejercicio", nupd.Value},
                {"@Tipo", IIf(rdb_Sucursal.Checked, "SUCURSAL", "EMPLEADO")},
                {"@IdPresupuesto", Me.idPresupuesto},
                {"@opc", 2},
                {"@usuario", Glb_Usuario}
            }

            ' Reloading the detail shows the imported amounts and recomputes the total label from
            ' them.
            Dim dt As DataTable = consultaGenerica.GetConsultaSP(parametrosDetalle)
            ' Verifica si la consulta trajo filas
            If dt.Rows.Count > 0 Then
                dgvDetalle.DataSource = dt
                If rdb_Sucursal.Checked Then
                    dgvDetalle.Columns(3).Visible = False
                Else
                    dgvDetalle.Columns(3).Visible = True
                End If
                lblNumRegistro.Text = SumImportes.ToString("N2")
            Else
                dgvDetalle.DataSource = Nothing
                dgvDetalle.Rows.Clear()
            End If
            SStab.SelectedIndex = 1
        Catch ex As Exception
            dgvDetalle.DataSource = Nothing
            dgvDetalle.Rows.Clear()
            dgvDetalle.Columns.Clear()
            MsgBox("Error: " & ex.Message)
        End Try
    End Sub

End Class
