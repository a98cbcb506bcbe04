Imports OfficeOpenXml

'Imports a budget's amounts from a workbook laid out as the template frmPresupuestosGastos exports:
'a header row with Subcuenta, Suc_Emp and the twelve months, then one row per subaccount and branch
'(or employee). The rows become the detail of the budget of the year and type the caller sets.
Public Class FrmImporteExcelGastos
    Inherits Form

    Public tipo As String = "SUCURSAL"
    Public ejercicio As Integer

    ''' <summary>
    ''' These names are both the DataTable's month columns and the headers looked up in the sheet. A
    ''' workbook header must match one of them, ignoring case and surrounding spaces, or the read
    ''' stops.
    ''' </summary>
    Private Shared ReadOnly Meses() As String = {"Enero", "Febrero", "Marzo", "Abril", "Mayo", "Junio", "Julio", "Agosto", "Septiembre", "Octubre", "Noviembre", "Diciembre"}
    Friend WithEvents txtArchivo As New TextBox With {.Dock = DockStyle.Fill}
    Friend WithEvents cmdBuscar As New Button With {.Text = "Buscar...", .Dock = DockStyle.Right, .Width = 90}
    Friend WithEvents cmdImportar As New Button With {.Text = "Importar", .Dock = DockStyle.Right, .Width = 90}
    Friend WithEvents cmdSalir As New Button With {.Text = "Salir", .Dock = DockStyle.Right, .Width = 90}
    Friend dgvDatos As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
    ''' <summary>
    ''' cmdImportar_Click uses this object to run the load procedure.
    ''' </summary>
    Private consultaGenerica As New consultaGeneralGastos

    Public Sub New()
        Name = "FrmImporteExcelGastos"
        Text = "Importar Presupuesto de Gastos desde Excel"
        Size = New Size(900, 500)
        StartPosition = FormStartPosition.CenterParent
        Dim Arriba As New Panel With {.Dock = DockStyle.Top, .Height = 26}
        Arriba.Controls.AddRange({txtArchivo, cmdBuscar})
        Dim Abajo As New Panel With {.Dock = DockStyle.Bottom, .Height = 32}
        Abajo.Controls.AddRange({cmdImportar, cmdSalir})
        Controls.AddRange({dgvDatos, Arriba, Abajo})
    End Sub

    Private Sub cmdBuscar_Click(sender As Object, e As EventArgs) Handles cmdBuscar.Click
        Dim Dialogo As New OpenFileDialog With {.Filter = "Libro de Excel|*.xlsx"}
        If Dialogo.ShowDialog() <> DialogResult.OK Then Exit Sub
        txtArchivo.Text = Dialogo.FileName
        Try
            ' When the read fails, the grid keeps whatever it showed before, so the preview can be
            ' stale until a good file is chosen.
            dgvDatos.DataSource = LeeLibro(txtArchivo.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Leer Libro")
        End Try
    End Sub

    'Reads the workbook again (it may have been edited since it was chosen) and loads its rows.
    Private Sub cmdImportar_Click(sender As Object, e As EventArgs) Handles cmdImportar.Click
        Try
            Dim Tabla As DataTable = LeeLibro(Trim(txtArchivo.Text))
            dgvDatos.DataSource = Tabla
            If Tabla.Rows.Count = 0 Then
                MsgBox("El libro no tiene renglones para importar", MsgBoxStyle.Exclamation, "Importar Presupuesto")
                Exit Sub
            End If
            ' Answering No leaves the database untouched, with the preview still shown.
            If MsgBox("Importar " & Tabla.Rows.Count & " renglones al presupuesto " & ejercicio & " de " & tipo & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Importar Presupuesto") <> MsgBoxResult.Yes Then Exit Sub
            ' The nameProcedure entry is the procedure's name and is not sent as a parameter.
            ' Because Tabla is a DataTable, GetConsultaSP sends it as a table-valued parameter.
            Dim Parametros As New Dictionary(Of String, Object) From {
                {"nameProcedure", "dbo.spr_CargaPresupuestosGastos"},
                {"@Usuario", Glb_Usuario},
                {"@IdPresupuesto", 0},
                {"@Ejercicio", ejercicio},
                {"@TipoSE", tipo},
                {"@opc", 2},
                {"@miTable", Tabla}
            }
            Dim Cargados As DataTable = consultaGenerica.GetConsultaSP(Parametros)
            ' The count shown is the number of rows the procedure returns, which need not equal
            ' the number of rows sent.
            MsgBox("Se importaron " & Cargados.Rows.Count & " renglones al presupuesto " & ejercicio & " de " & tipo, MsgBoxStyle.Information, "Importar Presupuesto")
            ' The form closes only on success; after an error it stays open so the workbook can be
            ' corrected and imported again.
            Close()
        Catch ex As Exception
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Critical, "Importar Presupuesto")
        End Try
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Close()
    End Sub

    'The first sheet as the table the procedure takes: Subcuenta, Suc_Emp and the twelve months.
    'Columns are found by their header; a blank amount is 0, rows with no subaccount nor branch are skipped.
    Private Function LeeLibro(ByVal Ruta As String) As DataTable
        Dim Tabla As New DataTable("CargaPregupuestoGastos")
        Tabla.Columns.Add("Subcuenta", GetType(String))
        Tabla.Columns.Add("Suc_Emp", GetType(String))
        For Each Mes As String In Meses
            Tabla.Columns.Add(Mes, GetType(Decimal))
        Next
        ' Checking first means a wrong path is reported by name instead of being opened as a new,
        ' empty workbook.
        If Not IO.File.Exists(Ruta) Then Throw New ApplicationException("No existe el archivo '" & Ruta & "'")
        Using Paquete As New ExcelPackage(New IO.FileInfo(Ruta))
            Dim Hoja As ExcelWorksheet = Paquete.Workbook.Worksheets(1)
            ' An empty sheet gives a table with its columns but no rows, which cmdImportar_Click
            ' reports as nothing to import.
            If Hoja.Dimension Is Nothing Then Return Tabla
            Dim Posicion As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
            For c As Integer = 1 To Hoja.Dimension.End.Column
                Dim Titulo As String = Trim(Hoja.Cells(1, c).Text)
                ' Only row 1 is searched and blank headers are ignored. When a header repeats, its
                ' leftmost column is used.
                If Titulo <> "" AndAlso Not Posicion.ContainsKey(Titulo) Then Posicion(Titulo) = c
            Next
            ' Every column of Tabla needs a header, while extra sheet columns are ignored. For
            ' example, a sheet without Diciembre fails with "Al libro le faltan las columnas:
            ' Diciembre".
            Dim Faltan = Tabla.Columns.Cast(Of DataColumn).Select(Function(d) d.ColumnName).Where(Function(n) Not Posicion.ContainsKey(n)).ToList()
            If Faltan.Count > 0 Then Throw New ApplicationException("Al libro le faltan las columnas: " & String.Join(", ", Faltan))
            For r As Integer = 2 To Hoja.Dimension.End.Row
                Dim Fila As DataRow = Tabla.NewRow()
                Fila("Subcuenta") = Trim(Hoja.Cells(r, Posicion("Subcuenta")).Text)
                ' The keys are read with .Text, the cell's displayed text, so a number formatted
                ' in the sheet arrives as it is shown.
                Fila("Suc_Emp") = Trim(Hoja.Cells(r, Posicion("Suc_Emp")).Text)
                ' A row is skipped only when both keys are blank; a row with just one of them is
                ' kept and sent.
                If Fila("Subcuenta") = "" AndAlso Fila("Suc_Emp") = "" Then Continue For
                For Each Mes As String In Meses
                    ' Amounts are read with .Value, the stored value, so a cell showing 1,234.50
                    ' yields 1234.5.
                    Dim Valor As Object = Hoja.Cells(r, Posicion(Mes)).Value
                    If Valor Is Nothing OrElse Trim(Valor.ToString()) = "" Then
                        Fila(Mes) = 0D
                    ElseIf IsNumeric(Valor) Then
                        Fila(Mes) = CDec(Valor)
                    Else
                        ' A single non-numeric amount aborts the whole read, so nothing is
                        ' imported from that workbook.
                        Throw New ApplicationException("El importe de " & Mes & " del renglon " & r & " no es numerico: " & Valor.ToString())
                    End If
                Next
                Tabla.Rows.Add(Fila)
            Next
        End Using
        Return Tabla
    End Function

End Class
