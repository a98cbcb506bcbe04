'Account picker: lists the accounts of the company in use that match the filter; the chosen code is
'left in NumCuentaContable (empty when the dialog is cancelled).
Public Class FrmSelCuentaContable

    'Runs each time the dialog is shown (the default instance is shown again and again).
    Private Sub FrmSelCuentaContable_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        NumCuentaContable = ""
        RellenaGrid()
        txtFiltro.Focus()
    End Sub

    Private Sub FrmSelCuentaContable_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BtnCancelar = False
        txtFiltro.Text = ""
    End Sub

    Private Sub RellenaGrid()
        Dim Tabla As DataTable = ConsultaAparte("Select id_cuentactb, nombre, nivel, afectable From CuentasCtb Where id_empresa = @Empresa And (id_cuentactb Like @Filtro Or nombre Like @Filtro) Order By id_cuentactb",
                                                "@Empresa", Trim(Glb_Id_Empresa), "@Filtro", "%" & Trim(txtFiltro.Text) & "%")
        Grid.Rows.Clear()
        For Each Fila As DataRow In Tabla.Rows
            Grid.Rows.Add(Trim(Fila("id_cuentactb")), Trim(Fila("nombre")), Fila("nivel"), Trim(Fila("afectable") & ""))
        Next
        Me.Text = " ( " & Tabla.Rows.Count & " ) Cuentas Contables Encontradas"
    End Sub

    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    Private Sub txtFiltro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFiltro.KeyDown
        If e.KeyCode = Keys.Enter Then RellenaGrid()
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        NumCuentaContable = If(Grid.CurrentRow Is Nothing, "", Trim(Grid.CurrentRow.Cells("ColCuenta").Value & ""))
        Me.Close()
    End Sub

    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        If e.RowIndex >= 0 Then cmdAceptar_Click(sender, e)
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        NumCuentaContable = ""
        Me.Close()
    End Sub

    'While the pointer is over Cancelar the screens below skip their LostFocus checks.
    Private Sub cmdCancelar_MouseEnter(sender As Object, e As EventArgs) Handles cmdCancelar.MouseEnter
        BtnCancelar = True
    End Sub

    Private Sub cmdCancelar_MouseLeave(sender As Object, e As EventArgs) Handles cmdCancelar.MouseLeave
        BtnCancelar = False
    End Sub

End Class
