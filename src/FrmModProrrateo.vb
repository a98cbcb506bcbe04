''' <summary>
''' Fills the grid dgv_prorrateos, when the form loads, with a fixed list of names, each paired with
''' a starting share of 0.00%; the value of opcion picks which list.
''' </summary>
Public Class FrmModProrrateo
    ''' <summary>
    ''' 1 or 3 lists branches, and any other value lists expense categories. Set it before the form
    ''' loads.
    ''' </summary>
    Public opcion As Integer = 1

    Private Sub FrmModProrrateo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' For example, opcion = 2 or 0 skips this branch and loads the seven category rows instead
        ' of the 13 branch rows.
        If opcion = 1 Or opcion = 3 Then
            CargaEjempo()
        Else
            CargaEjempo2()
        End If
    End Sub
    ''' <summary>
    ''' Rows.Add appends two cells per row, name then percentage, and nothing clears the grid first,
    ''' so each call adds all 13 rows again.
    ''' </summary>
    Private Sub CargaEjempo()
        ' Percentages are stored as text with a "%" sign, not as numbers.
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
    ''' <summary>
    ''' Uses the same two-column row shape as CargaEjempo, so code reading the grid finds the
    ''' percentage in the second cell for either list.
    ''' </summary>
    Private Sub CargaEjempo2()
        dgv_prorrateos.Rows.Add("COMBUSTIBLES Y LUBRICANTES", "0.00%")
        dgv_prorrateos.Rows.Add("MTTO EQ. TRANSPORTE", "0.00%")
        dgv_prorrateos.Rows.Add("CASETAS REPARTO", "0.00%")
        dgv_prorrateos.Rows.Add("HOSPEDAJE", "0.00%")
        dgv_prorrateos.Rows.Add("TRANSPORTACION", "0.00%")
        dgv_prorrateos.Rows.Add("CAPACITACIÓN AL PERSONAL", "0.00%")
        dgv_prorrateos.Rows.Add("SERVICIOS PROFESIONALES P. MORALES", "0.00%")
    End Sub
End Class
