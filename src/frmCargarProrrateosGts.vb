Public Class frmCargarProrrateosGts

    Private Sub frmCargarProrrateosGts_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The default year is next year; only the detail query reads it.
        nud_Ejercicio.Value = Date.Now.Year + 1
        txt_Nombre.Text = NetVariables.Glb_NombreUsuario
        ' The first load uses the default grouping 1, and the button colors stay as designed until
        ' a grouping button is clicked.
        btnBuscar_Click(Nothing, Nothing)
    End Sub


    Private Sub dgv_detalle_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_detalle.CellDoubleClick
        ' The dialog receives only the current grouping, not the clicked row.
        Dim form As New FrmModProrrateo With {.opcion = agrupacion}
        form.ShowDialog()
    End Sub

    Private agrupacion As Integer = 1
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Try
            CargaImagen(1)
            'dataGridView
            dgv_Filtros.DataSource = Nothing
            ' DataSource is cleared first because a bound grid does not allow its rows to be
            ' cleared directly.
            dgv_Filtros.Rows.Clear()
            dgv_Filtros.Columns.Clear()
            Dim dict As New Dictionary(Of String, Object) From {
                {"nameProcedure", "[gto].[ConsultaPlantillaProrrateos]"},
                {"@Opc", agrupacion}
                }

            Dim dts As DataTable
            dts = consultaGenerica.GetConsultaSP(dict)
            ' When there are no rows, the grid is left with no columns instead of showing headers
            ' only.
            If dts.Rows.Count > 0 Then
                dgv_Filtros.DataSource = dts
            Else
                dgv_Filtros.DataSource = Nothing
                dgv_Filtros.Rows.Clear()
                dgv_Filtros.Columns.Clear()
            End If
            CargaImagen(0)
        Catch ex As Exception
            CargaImagen(0)
            dgv_Filtros.DataSource = Nothing
            dgv_Filtros.Rows.Clear()
            dgv_Filtros.Columns.Clear()
            MsgBox("Error: " & ex.Message)
        End Try
    End Sub

    Private Sub dgv_Filtros_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Filtros.CellDoubleClick
        If e.RowIndex < 0 Then
            Return ' Encabezado: no hay fila que consultar
        End If

        Try
            CargaImagen(1)
            ' Obtener el valor de la fila doble clickeada
            Dim valorCelda As String = dgv_Filtros.Rows(e.RowIndex).Cells(0).Value.ToString()

            'dataGridView
            dgv_detalle.DataSource = Nothing
            dgv_detalle.Rows.Clear()
            dgv_detalle.Columns.Clear()
            Dim dict As New Dictionary(Of String, Object) From {
                {"nameProcedure", "[gto].[ConsultaPlantillaProrrateosDetalle]"},
                {"@Opc", agrupacion},
                {"@Ejercicio", Convert.ToInt32(nud_Ejercicio.Value)},
                {"@Empleado", valorCelda}
                }

            Dim dts As DataTable
            dts = consultaGenerica.GetConsultaSP(dict)
            If dts.Rows.Count > 0 Then
                dgv_detalle.DataSource = dts
            Else
                dgv_detalle.DataSource = Nothing
                dgv_detalle.Rows.Clear()
                dgv_detalle.Columns.Clear()
            End If
            CargaImagen(0)
        Catch ex As Exception
            CargaImagen(0)
            dgv_detalle.DataSource = Nothing
            dgv_detalle.Rows.Clear()
            dgv_detalle.Columns.Clear()
            MsgBox("Error: " & ex.Message)
        End Try
    End Sub

    Private Sub CargaImagen(opc As Integer)
        ' Only 1 shows the loading image; any other value hides it.
        If opc = 1 Then
            PictureBoxLoading.Visible = True
        Else
            PictureBoxLoading.Visible = False
        End If
    End Sub

    Private Sub ValidarAgrupacion(opc As Integer)

        ' Any value outside 1 to 3 changes nothing here, but the list is still reloaded.
        Select Case opc
            Case 1
                btn_global.BackColor = Color.FromArgb(255, 192, 192)
                btn_vendedor.BackColor = Color.White
                btn_empelado.BackColor = Color.White
                agrupacion = 1
            Case 2
                btn_global.BackColor = Color.White
                btn_vendedor.BackColor = Color.FromArgb(255, 192, 192)
                btn_empelado.BackColor = Color.White
                agrupacion = 2


            Case 3
                btn_global.BackColor = Color.White
                btn_vendedor.BackColor = Color.White
                btn_empelado.BackColor = Color.FromArgb(255, 192, 192)
                agrupacion = 3
        End Select
        btnBuscar_Click(Nothing, Nothing)
    End Sub
    Private Sub btn_global_Click(sender As Object, e As EventArgs) Handles btn_global.Click
        ValidarAgrupacion(1)
    End Sub

    Private Sub btn_vendedor_Click(sender As Object, e As EventArgs) Handles btn_vendedor.Click
        ValidarAgrupacion(2)
    End Sub

    Private Sub btn_empelado_Click(sender As Object, e As EventArgs) Handles btn_empelado.Click
        ValidarAgrupacion(3)
    End Sub
    ''' <summary>
    ''' This query helper is shared by both the list load and the detail load.
    ''' </summary>
    Private consultaGenerica As New consultaGeneralGastos
End Class
