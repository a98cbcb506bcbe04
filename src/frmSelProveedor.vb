'Supplier picker: lists the suppliers whose code, name or RFC match the filter; the chosen one is
'left in Glb_Proveedor and Glb_RfcProveedor (both empty when the dialog is cancelled).
Public Class frmSelProveedor

    'Runs each time the dialog is shown (the default instance is shown again and again).
    Private Sub frmSelProveedor_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        Glb_Proveedor = ""
        Glb_RfcProveedor = ""
        RellenaGrid()
        txtFiltro.Focus()
    End Sub

    Private Sub frmSelProveedor_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        txtFiltro.Text = ""
    End Sub

    Private Sub RellenaGrid()
        Dim Tabla As DataTable = ConsultaAparte("Select proveedor, nombre, rfc From Proveedores Where proveedor Like @Filtro Or nombre Like @Filtro Or rfc Like @Filtro Order By nombre",
                                                "@Filtro", "%" & Trim(txtFiltro.Text) & "%")
        Grid.Rows.Clear()
        For Each Fila As DataRow In Tabla.Rows
            Grid.Rows.Add(Trim(Fila("proveedor")), Trim(Fila("nombre") & ""), Trim(Fila("rfc") & ""))
        Next
        Me.Text = " ( " & Tabla.Rows.Count & " ) Proveedores Encontrados"
    End Sub

    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If Grid.CurrentRow IsNot Nothing Then
            Glb_Proveedor = Trim(Grid.CurrentRow.Cells("ColProveedor").Value & "")
            Glb_RfcProveedor = Trim(Grid.CurrentRow.Cells("ColRfc").Value & "")
        End If
        Me.Close()
    End Sub

    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        If e.RowIndex >= 0 Then cmdAceptar_Click(sender, e)
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Glb_Proveedor = ""
        Glb_RfcProveedor = ""
        Me.Close()
    End Sub

End Class
