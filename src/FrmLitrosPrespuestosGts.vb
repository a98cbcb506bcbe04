''' <summary>
''' Shows the budgeted litres per month for one employee and fiscal year. Set EmpleadoSelLtr and
''' Ejercicio before showing the form, because Load reads both.
''' </summary>
Public Class FrmLitrosPrespuestosGts
    Public EmpleadoSelLtr As String
    Public Ejercicio As Integer
    Private consultaGenerica As New consultaGeneralGastos

    Private Sub FrmLitrosPrespuestosGts_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblEmpleado.Text = EmpleadoSelLtr
        ' Crear las filas vacías en el DataGridView
        Dim meses() As String = {"Enero", "Febrero", "Marzo", "Abril", "Mayo", "Junio", "Julio", "Agosto", "Septiembre", "Octubre", "Noviembre", "Diciembre"}
        For Each mesti In meses
            ' Placeholder rows, so the grid always has twelve months even when the query returns
            ' no data.
            dgv_prorrateos.Rows.Add(mesti, 0.00)
        Next
        RellenarGridLitros()
    End Sub
    Private Sub RellenarGridLitros()
        Try
            'Nombres de columnas a del DataTable que se va a cargar al consultar un id
            Dim dt As New DataTable
            ' Both calls send @Meses with this same five-column shape. Here it goes empty, since
            ' option 1 only reads.
            dt.Columns.Add("Campo1", GetType(String))
            dt.Columns.Add("Campo2", GetType(String))
            dt.Columns.Add("Campo3", GetType(String))
            dt.Columns.Add("Campo4", GetType(String))
            dt.Columns.Add("Campo5", GetType(String))
            'creamos parametros
            Dim parameters As New Dictionary(Of String, Object) From {
                            {"nameProcedure", "[gto].[CargaConsultaLitrosPresupuesto]"},
                            {"@Ejercicio", Ejercicio},
                            {"@Empleado", EmpleadoSelLtr},
                            {"@Opc", 1},
                            {"@Meses", dt}
                            }
            Dim dataTable As DataTable = consultaGenerica.GetConsultaSP(parameters)
            If dataTable.Rows.Count > 0 Then
                ' Limpia el DataGridView antes de cargar los datos nuevos
                dgv_prorrateos.Rows.Clear()
                ' Only the first result row is read, and it needs one column per month named like
                ' these.
                Dim Meses() As String = {"Enero_Litros", "Febrero_Litros", "Marzo_Litros", "Abril_Litros", "Mayo_Litros", "Junio_Litros", "Julio_Litros", "Agosto_Litros", "Septiembre_Litros", "Octubre_Litros", "Noviembre_Litros", "Diciembre_Litros"}
                For Each mesti In Meses
                    ' Agrega una fila al DataGridView
                    Dim rowIndex As Integer = dgv_prorrateos.Rows.Add()
                    ' Asigna los litros del mes a la segunda columna
                    dgv_prorrateos.Rows(rowIndex).Cells(1).Value = dataTable.Rows(0)(mesti)
                    ' For example, "Enero_Litros" is shown as "ENERO".
                    dgv_prorrateos.Rows(rowIndex).Cells(0).Value = mesti.Replace("_Litros", "").ToUpper ' Asigna el nombre del mes a la primera columna
                Next
            Else
                ' Muestra un mensaje si el DataTable está vacío
                MessageBox.Show("El DataTable no contiene datos para mostrar.")
            End If
        Catch ex As Exception
            MsgBox("Error: " & ex.Message)
        End Try
    End Sub

    Private Sub cmdImportar_Click(sender As Object, e As EventArgs) Handles cmdImportar.Click
        Try
            'Nombres de columnas a del DataTable que se va a cargar al consultar un id
            Dim dt As New DataTable
            dt.Columns.Add("Campo1", GetType(String))
            dt.Columns.Add("Campo2", GetType(String))
            dt.Columns.Add("Campo3", GetType(String))
            dt.Columns.Add("Campo4", GetType(String))
            dt.Columns.Add("Campo5", GetType(String))
            ' Campo1 takes the month number 1 to 12 from the row's position. This relies on the
            ' grid holding exactly the twelve months in calendar order, which holds because users
            ' cannot add or delete rows.
            Dim mes = 1
            For Each row As DataGridViewRow In dgv_prorrateos.Rows
                dt.Rows.Add(mes, row.Cells(1).Value, Nothing, Nothing, Nothing)
                mes = mes + 1
            Next

            'creamos parametros
            Dim parameters As New Dictionary(Of String, Object) From {
                            {"nameProcedure", "[gto].[CargaConsultaLitrosPresupuesto]"},
                            {"@Ejercicio", Ejercicio},
                            {"@Empleado", EmpleadoSelLtr},
                            {"@Opc", 2},
                            {"@Meses", dt}
                            }
            consultaGenerica.GetConsultaSP(parameters)
            ' The form only closes when the save did not throw. On error it stays open with the
            ' edits.
            Me.Close()
        Catch ex As Exception
            MsgBox("Error: " & ex.Message)
        End Try
    End Sub
End Class
