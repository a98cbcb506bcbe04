Imports System.Data.SqlClient
Imports OfficeOpenXml

'The expense screens' access to their stored procedures, and their grids' export to Excel.
Public Class consultaGeneralGastos

    'Runs the procedure named in Parametros("nameProcedure") with the other entries as its
    'parameters (a DataTable goes as a table-valued parameter) and returns the rows it answers.
    'Errors reach the caller, whose Try shows them.
    Public Function GetConsultaSP(ByVal Parametros As Dictionary(Of String, Object)) As DataTable
        Dim Cmd As New SqlCommand(Parametros("nameProcedure").ToString(), Glb_cnnServer)
        Cmd.CommandType = CommandType.StoredProcedure
        Cmd.CommandTimeout = 0
        For Each Par As KeyValuePair(Of String, Object) In Parametros
            If Par.Key = "nameProcedure" OrElse Par.Value Is Nothing Then Continue For
            Dim Parametro As SqlParameter = Cmd.Parameters.AddWithValue(Par.Key, Par.Value)
            If TypeOf Par.Value Is DataTable Then Parametro.SqlDbType = SqlDbType.Structured
        Next
        Dim Tabla As New DataTable
        Using Lector As SqlDataReader = Cmd.ExecuteReader()
            Tabla.Load(Lector)
        End Using
        Return Tabla
    End Function

    'Saves the grid's visible columns to a workbook the user names, as an Excel table; numbers are
    'written as numbers with two decimals.
    Public Sub ExportarGridAExcelConFormaTablaFixDecimales(ByVal Grid As DataGridView)
        Dim Columnas As List(Of DataGridViewColumn) = ColumnasVisibles(Grid)
        If Columnas.Count = 0 OrElse Grid.Rows.Count = 0 Then
            MsgBox("No hay informacion para exportar", MsgBoxStyle.Information, "Exportar a Excel")
            Exit Sub
        End If
        Dim Dialogo As New SaveFileDialog With {.Filter = "Libro de Excel|*.xlsx", .FileName = Grid.FindForm().Name & ".xlsx"}
        If Dialogo.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            Using Paquete As New ExcelPackage()
                Dim Hoja As ExcelWorksheet = Paquete.Workbook.Worksheets.Add("Hoja1")
                For c As Integer = 0 To Columnas.Count - 1
                    Hoja.Cells(1, c + 1).Value = Columnas(c).HeaderText
                Next
                Dim Renglon As Integer = 1
                For Each Fila As DataGridViewRow In Grid.Rows
                    If Fila.IsNewRow Then Continue For
                    Renglon += 1
                    For c As Integer = 0 To Columnas.Count - 1
                        Dim Valor As Object = Fila.Cells(Columnas(c).Index).Value
                        If TypeOf Valor Is Decimal OrElse TypeOf Valor Is Double OrElse TypeOf Valor Is Single Then
                            Hoja.Cells(Renglon, c + 1).Value = Math.Round(CDec(Valor), 2)
                            Hoja.Cells(Renglon, c + 1).Style.Numberformat.Format = "#,##0.00"
                        ElseIf Not (Valor Is Nothing OrElse IsDBNull(Valor)) Then
                            Hoja.Cells(Renglon, c + 1).Value = Valor
                        End If
                    Next
                Next
                Dim Tabla = Hoja.Tables.Add(Hoja.Cells(1, 1, Renglon, Columnas.Count), "Datos")
                Tabla.TableStyle = Table.TableStyles.Medium2
                Hoja.Cells(Hoja.Dimension.Address).AutoFitColumns()
                Paquete.SaveAs(New IO.FileInfo(Dialogo.FileName))
            End Using
            MsgBox("Informacion exportada a " & Dialogo.FileName, MsgBoxStyle.Information, "Exportar a Excel")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error al exportar a Excel")
        End Try
    End Sub

End Class
