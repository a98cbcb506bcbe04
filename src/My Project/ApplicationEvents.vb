Namespace My

    'Under Mono, DataGridView never raises CellContentDoubleClick, the event that several screens act on
    '(closing a period, printing an invoice, viewing an entry): there, a double-click on a grid's cell is
    'handed on to it.
    Partial Friend Class MyApplication

        Private ReadOnly Enlazadas As New HashSet(Of DataGridView)

        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            If Type.GetType("Mono.Runtime") IsNot Nothing Then AddHandler System.Windows.Forms.Application.Idle, AddressOf EnlazaRejillas
        End Sub

        Private Sub EnlazaRejillas(sender As Object, e As EventArgs)
            For Each Forma As Form In System.Windows.Forms.Application.OpenForms
                For Each Rejilla As DataGridView In Rejillas(Forma)
                    If Enlazadas.Add(Rejilla) Then
                        AddHandler Rejilla.CellDoubleClick, AddressOf PasaDobleClic
                        AddHandler Rejilla.Disposed, Sub() Enlazadas.Remove(Rejilla)
                    End If
                Next
            Next
        End Sub

        Private Iterator Function Rejillas(Padre As Control) As IEnumerable(Of DataGridView)
            For Each Hijo As Control In Padre.Controls
                If TypeOf Hijo Is DataGridView Then Yield CType(Hijo, DataGridView)
                For Each Rejilla In Rejillas(Hijo)
                    Yield Rejilla
                Next
            Next
        End Function

        Private Sub PasaDobleClic(sender As Object, e As DataGridViewCellEventArgs)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                GetType(DataGridView).GetMethod("OnCellContentDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(sender, {e})
            End If
        End Sub

    End Class
End Namespace
