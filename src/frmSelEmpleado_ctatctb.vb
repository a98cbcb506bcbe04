'Picks the employee an entry line is charged to (its sublibro): the company's active employees,
'filtered by name or number; the choice is left in Glb_Id_Empleado and Glb_Nombre_Empleado.
Public Class frmSelEmpleado_ctatctb
    Inherits Form

    Friend WithEvents TxtBuscar As New TextBox With {.Dock = DockStyle.Top}
    Friend WithEvents Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    Friend WithEvents CmdAceptar As New Button With {.Text = "&Aceptar", .Dock = DockStyle.Bottom}

    Public Sub New()
        Text = "Seleccionar Empleado"
        Size = New Size(520, 420)
        StartPosition = FormStartPosition.CenterParent
        ' The Fill grid is added first so the search box and the button, docked top and bottom,
        ' take their edges and the grid takes what is left.
        Controls.AddRange(New Control() {Grid, TxtBuscar, CmdAceptar})
        AcceptButton = CmdAceptar
    End Sub

    ''' <summary>
    ''' Runs on load and again at every keystroke. The text is matched anywhere in the name or the
    ''' number, so an empty box lists every active employee of the company.
    ''' </summary>
    Private Sub Llena() Handles Me.Load, TxtBuscar.TextChanged
        Grid.DataSource = TraeTabla("Select id_empleado, nombre From NomEmpleados Where id_empresa = @Empresa And estatus = 1" &
                                    " And (nombre Like @Buscar Or id_empleado Like @Buscar) Order By nombre",
                                    "@Empresa", Trim(Glb_Id_Empresa), "@Buscar", "%" & Trim(TxtBuscar.Text) & "%")
    End Sub

    ''' <summary>
    ''' The button, Enter (AcceptButton) and a double-click all choose the current row; with no
    ''' current row the two globals keep their earlier values and the window just closes.
    ''' </summary>
    Private Sub Elegir() Handles CmdAceptar.Click, Grid.CellDoubleClick
        If Grid.CurrentRow IsNot Nothing Then
            Glb_Id_Empleado = Trim(Grid.CurrentRow.Cells(0).Value & "")
            Glb_Nombre_Empleado = Trim(Grid.CurrentRow.Cells(1).Value & "")
        End If
        Close()
    End Sub
End Class
