' Stand-in for Microsoft.Office.Interop.Excel (the Excel host program driven from code): the
' application, its workbooks and the window. Workbooks live in memory as EPPlus packages; a real
' .xlsx is read on Open and written on Save/SaveAs. With no Excel to show them, making the
' application visible writes each shown workbook to its file (a new one to the temp folder).
Imports OfficeOpenXml

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlHAlign
        xlHAlignCenter = -4108
        xlHAlignRight = -4152
    End Enum

    Public Enum XlFormatConditionType
        xlExpression = 2
    End Enum

    Public Class Application
        Private _visible As Boolean

        Public Sub New()
            Workbooks = New Workbooks(Me)
            ActiveWindow = New Window(Me)
        End Sub

        Public ReadOnly Property Workbooks As Workbooks
        Public ReadOnly Property ActiveWindow As Window
        Public Property ScreenUpdating As Boolean = True
        Public Property DisplayAlerts As Boolean = True
        Friend Property Activo As Workbook

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        ''' <summary>Showing the application shows its workbooks: each is written to its file.</summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If value Then
                    For Each libro In Workbooks.Lista
                        libro.Save()
                    Next
                End If
            End Set
        End Property

        ''' <summary>Closes every workbook without saving.</summary>
        Public Sub Quit()
            For Each libro In Workbooks.Lista.ToList()
                libro.Close(False)
            Next
        End Sub
    End Class

    Public Class Workbooks
        Private ReadOnly _app As Application
        Private Shared _nuevos As Integer
        Friend ReadOnly Lista As New List(Of Workbook)

        Friend Sub New(app As Application)
            _app = app
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Lista.Count
            End Get
        End Property

        ''' <summary>A new workbook with one sheet, named Libro1, Libro2, … as Excel names them.</summary>
        Public Function Add() As Workbook
            _nuevos += 1
            Dim nombre = "Libro" & _nuevos
            Dim paquete As New ExcelPackage()
            paquete.Workbook.Worksheets.Add("Hoja1")
            Return Abre(New Workbook(_app, paquete, Path.Combine(Path.GetTempPath(), nombre & ".xlsx")))
        End Function

        Public Function Open(Filename As String, Optional UpdateLinks As Object = Nothing, Optional [ReadOnly] As Object = Nothing) As Workbook
            If Not File.Exists(Filename) Then Throw New FileNotFoundException("No se encuentra el archivo " & Filename, Filename)
            Return Abre(New Workbook(_app, New ExcelPackage(New FileInfo(Filename)), Filename))
        End Function

        Private Function Abre(libro As Workbook) As Workbook
            Lista.Add(libro)
            _app.Activo = libro
            Return libro
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly _app As Application
        Friend ReadOnly Paquete As ExcelPackage

        Friend Sub New(app As Application, paquete As ExcelPackage, ruta As String)
            _app = app
            Me.Paquete = paquete
            FullName = ruta
            Worksheets = New Sheets(Me)
        End Sub

        ''' <summary>The file the workbook is saved to.</summary>
        Public ReadOnly Property FullName As String
        Public ReadOnly Property Worksheets As Sheets

        Public ReadOnly Property Name As String
            Get
                Return Path.GetFileName(FullName)
            End Get
        End Property

        Public ReadOnly Property Sheets As Sheets
            Get
                Return Worksheets
            End Get
        End Property

        Public Sub Save()
            Paquete.SaveAs(New FileInfo(FullName))
        End Sub

        Public Sub SaveAs(Filename As Object)
            _FullName = CStr(Filename)
            Save()
        End Sub

        ''' <summary>Closes the workbook, saving it first only when SaveChanges is True.</summary>
        Public Sub Close(Optional SaveChanges As Object = Nothing, Optional Filename As Object = Nothing)
            If Filename IsNot Nothing Then _FullName = CStr(Filename)
            If SaveChanges IsNot Nothing AndAlso CBool(SaveChanges) Then Save()
            Paquete.Dispose()
            _app.Workbooks.Lista.Remove(Me)
            If _app.Activo Is Me Then _app.Activo = _app.Workbooks.Lista.LastOrDefault()
        End Sub

        ''' <summary>The sheet last activated (the workbook's active tab).</summary>
        Friend ReadOnly Property HojaActiva As Worksheet
            Get
                Dim hojas = Paquete.Workbook.Worksheets
                Return New Worksheet(Me, hojas.ElementAt(Math.Min(Paquete.Workbook.View.ActiveTab, hojas.Count - 1)))
            End Get
        End Property
    End Class

    Public Class Window
        Private ReadOnly _app As Application
        Private _freeze As Boolean

        Friend Sub New(app As Application)
            _app = app
        End Sub

        ''' <summary>Freezes the rows above and the columns left of the active sheet's active cell.</summary>
        Public Property FreezePanes As Boolean
            Get
                Return _freeze
            End Get
            Set(value As Boolean)
                _freeze = value
                If _app.Activo Is Nothing Then Return
                Dim vista = _app.Activo.HojaActiva.Hoja.View
                If value Then
                    Dim celda As New ExcelAddress(vista.ActiveCell)
                    vista.FreezePanes(celda.Start.Row, celda.Start.Column)
                Else
                    vista.UnFreezePanes()
                End If
            End Set
        End Property
    End Class

End Namespace
