Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Public Class Consultas_RelacionAF_Con
    Public Function GetConsultaSP(params As Dictionary(Of String, Object)) As DataTable
        On Error GoTo ErrorHandler
        Glb_cnnServer.Dispose()

        Dim cmd As SqlCommand = Nothing

        Dim nameSP As String = params("nameProcedure").ToString()
        cmd = New SqlCommand(nameSP, Glb_cnnServer)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandTimeout = 0

        ' Agregar parámetros dinámicamente
        For Each param In params.Keys.Skip(1).ToArray() ' Ignoramos el primer parámetro (nameProcedure)
            If params.ContainsKey(param) AndAlso Not params(param) Is Nothing Then

                cmd.Parameters.Add(param, GetSqlDbType(params(param)))
                cmd.Parameters(param).Value = params(param)
                cmd.Parameters(param).Direction = If(param = "@iError" Or param = "@msg", ParameterDirection.Output, ParameterDirection.Input)
            End If
        Next

        ' Ejecutar la consulta y obtener resultados
        Dim dr As SqlDataReader = cmd.ExecuteReader()

        Dim dt As New DataTable()
        dt.Load(dr)
        cmd = Nothing
        Return dt

ErrorHandler:
        MsgBox("Error en la consulta (GetConsultaSP). " & Err.Description, MsgBoxStyle.Critical, Application.ProductName)
        Return Nothing
    End Function

    ' Función auxiliar para determinar el tipo de parámetro
    Private Function GetSqlDbType(value As Object) As SqlDbType
        If TypeOf value Is Integer Then
            Return SqlDbType.Int
        ElseIf TypeOf value Is String Then
            Return SqlDbType.NVarChar
        ElseIf TypeOf value Is DateTime Then
            Return SqlDbType.DateTime
        ElseIf TypeOf value Is DataTable Then
            Return SqlDbType.Structured
        Else
            Return SqlDbType.NVarChar
        End If
    End Function

    Public Sub Exporta_a_Excel_DT(ByVal dataTable As DataTable)
        Dim xlApp As New Microsoft.Office.Interop.Excel.Application
        Try

            Dim ws As Microsoft.Office.Interop.Excel.Worksheet =
                        xlApp.Workbooks.Add.Worksheets(1) ' Tomo la primer hoja del libro de trabajo

            Dim rowCount As Integer = dataTable.Rows.Count 'Obtengo el número de filas del DataTable
            Dim colCount As Integer = dataTable.Columns.Count 'Obtengo el número de columnas del DataTable
            Dim data(rowCount, colCount) As Object 'tabla de dos dimensiones rowCount + 1, colCount + 1

            For j = 0 To colCount - 1
                data(0, j) = dataTable.Columns(j).ColumnName
            Next

            For i = 0 To rowCount - 1
                For j = 0 To colCount - 1
                    data(i + 1, j) = dataTable.Rows(i)(j)
                Next
            Next

            ' Creamos los rangos de las celdas que vamos a exportar.
            Dim r1 As Excel.Range = CType(ws.Cells(1, 1), Excel.Range) ' Celda A1
            Dim r2 As Excel.Range = CType(ws.Cells(rowCount + 1, colCount), Excel.Range) ' Última celda

            ' Pasamos el array de datos al objeto rango para que se
            ' exporten los datos con las dimensiones deseadas.
            ws.Range(r1, r2).Value = data

            xlApp.Visible = True

            ws.Rows(1).Font.Bold = 1
            ws.Rows(1).Interior.Color = RGB(192, 192, 192)
            ws.Rows(1).HorizontalAlignment = 3

            ws.Rows.WrapText = False
            ws.Columns("A:AF").AutoFit()

            xlApp.Application.Visible = True

            ' Liberamos la hoja y el libro (No cerramos el libro para no cerrar la hoja)
            ws = Nothing


            ' Liberamos el objeto Application.

            xlApp = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + MsgBoxStyle.Critical, "Error al exportar a Excel")
            If xlApp IsNot Nothing AndAlso Not xlApp.Visible Then
                xlApp.Quit()
                System.Runtime.InteropServices.Marshal.ReleaseComObject(xlApp)
                xlApp = Nothing
            End If
        End Try
    End Sub

End Class
