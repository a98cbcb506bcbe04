' Handles the buttons for a grid of movements: updating every captured movement, picking a
' supplier, sending a movement back from an updated state, and exporting the grid to Excel. The
' handlers share the form's grid and form-level fields such as AccionDevoluciones, EstatusMov and
' NumMovimiento. The supplier pickers read the chosen code from Glb_Proveedor after the modal
' selector closes.
Partial Public Class frmAbcDevoluciones
    Inherits System.Windows.Forms.Form

    Private Sub btnActualizaTodos_Click(sender As Object, e As EventArgs) Handles btnRollback.Click
        Dim Regreso As Boolean

        ' The grid is refilled before the empty check, so the count and the confirmation use the
        ' freshly loaded rows.
        RellenaGrid()

        If Grid.Rows.Count < 1 Then
            MsgBox("Sin Movimientos Para Actualizar", vbInformation, "Sin Movimientos")
        Else
            If MsgBox("Actualizar Todos Los Movimientos Seleccionados En Captura", vbQuestion + vbYesNo, "Actualizar Movimientos") = vbYes Then
                ' The success message and second refill happen only when ActualizaTodos returns
                ' True.
                Regreso = ActualizaTodos()
                If Regreso = True Then
                    MsgBox("Los Movimientos Se Actualizaron Correctamente", vbInformation, "Movimientos Actualizados")
                    RellenaGrid()
                End If
            End If

            ' The title goes back to the product name whether or not the user confirmed, which
            ' clears the suffix that CmdDesactualizar adds.
            Text = My.Application.Info.ProductName
        End If

    End Sub

    Private Sub cmdBuscaProv_Click(sender As Object, e As EventArgs) Handles cmdBuscaProv.Click
        ' Any failing step is skipped and the next lines still run.
        On Error Resume Next
        frmSelProveedor.ShowDialog()
        ' The supplier code comes from Glb_Proveedor once the modal selector has closed.
        txtCodProveedor.Text = Glb_Proveedor
        txtNomProveedor.Text = " " & TraeProveedor(Trim(txtCodProveedor.Text), "", "PROVEEDOR")
        ' The LostFocus handler is called directly, so the same code runs as when the user leaves
        ' the box.
        txtCodProveedor_LostFocus()
    End Sub

    Private Sub cmdBuscaProvConsulta_Click(sender As Object, e As EventArgs) Handles cmdBuscaProvConsulta.Click
        On Error Resume Next
        frmSelProveedor.ShowDialog()
        txtProveedor.Text = Glb_Proveedor
        txtProveedorConsulta.Text = " " & TraeProveedor(Trim(txtProveedor.Text), "", "PROVEEDOR")
        txtProveedor.Text = Glb_Proveedor
        cmdRefrescar.Focus()
    End Sub

    Private Sub CmdDesactualizar_Click(sender As Object, e As EventArgs) Handles CmdDesactualizar.Click

        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")
        Else
            ' The action is set before the status is checked, so it stays Bloquear even when the
            ' status rejects the request.
            AccionDevoluciones = Accion.Bloquear

            ' Convert.ToString turns an empty cell into "", which falls through to Case Else
            ' below.
            EstatusMov = Convert.ToString(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColEstatus").Value)
            NumMovimiento = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovto").Value.ToString

            ' UCase makes the status match case-insensitive.
            Select Case UCase(EstatusMov)
                Case "CAPTURA"
                    MsgBox("El Movimiento ya Esta En CAPTURA , No es necesario Desactualizar el Movimiento", vbCritical, "Movimiento DesActualizado")
                Case "CANCELADO"
                    MsgBox("El Movimiento Esta Cancelado No es Posible DesActualizarlo", vbCritical, "Movimiento Cancelado")
                Case Else
                    ' A found movement moves the form into the capture tab with Exit disabled.
                    If TraerDatosMov(NumMovimiento) = True Then
                        DesActivaControles()
                        SStab.SelectedTab = TabCaptura
                        ActivaOpciones()
                        DesActivaAcciones()
                        cmdSalir.Enabled = False
                        Text = My.Application.Info.ProductName & " (DesActualizar Movimiento)"
                    Else
                        MsgBox("El Movimiento Seleccionado No Ha Sido Localizado, Refresca Los Datos e Intenta de Nuevo la Funcion", vbCritical, "Movimiento no Localizado")
                    End If

            End Select

        End If

    End Sub

    Private Sub BtnExporta_a_Excel_Click(sender As Object, e As EventArgs) Handles BtnExporta_a_Excel.Click
        Dim Opcion As Int16

        Opcion = MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", vbQuestion + vbYesNo, "Exportar a Excel")
        If Opcion = vbYes Then
            ' The wait cursor stays on until Exporta_a_Excel returns.
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If

    End Sub
End Class
