''' <summary>
''' When the form loads, its grid is filled with a fixed list of thirteen rows, each pairing a name
''' with the text "0.00%".
''' </summary>
Public Class FrmModalProrrateoNuevo

    Private Sub FrmModalProrrateoNuevo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CargaEjempo()
    End Sub

    ''' <summary>
    ''' Rows are appended rather than replaced, so a second call would duplicate the list; the
    ''' percentages go in as strings, not numbers.
    ''' </summary>
    Private Sub CargaEjempo()
        dgv_prorrateos.Rows.Add("AGSCALIENTES", "0.00%")
        dgv_prorrateos.Rows.Add("CHIHUAHUA", "0.00%")
        dgv_prorrateos.Rows.Add("CORPORATIVO", "0.00%")
        dgv_prorrateos.Rows.Add("CULIACAN", "0.00%")
        dgv_prorrateos.Rows.Add("DURANGO", "0.00%")
        dgv_prorrateos.Rows.Add("GUADALAJARA", "0.00%")
        dgv_prorrateos.Rows.Add("JUAREZ", "0.00%")
        dgv_prorrateos.Rows.Add("MANZANILLO", "0.00%")
        dgv_prorrateos.Rows.Add("MATRIZ", "0.00%")
        dgv_prorrateos.Rows.Add("MAZATLAN", "0.00%")
        dgv_prorrateos.Rows.Add("MOCHIS", "0.00%")
        dgv_prorrateos.Rows.Add("MORELIA", "0.00%")
        dgv_prorrateos.Rows.Add("ZACATECAS", "0.00%")
    End Sub
End Class
