' Stand-in for Microsoft.Office.Interop.Excel (the Excel host program driven from code): sheets,
' ranges, fonts, fills and conditional formats, kept on the workbook's EPPlus package.
Imports OfficeOpenXml
Imports OfficeOpenXml.ConditionalFormatting.Contracts
Imports OfficeOpenXml.Style
Imports OfficeOpenXml.Style.Dxf

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>A workbook's sheets, numbered from 1 or looked up by name.</summary>
    Public Class Sheets
        Implements IEnumerable(Of Worksheet)

        ''' <summary>
        ''' Sheets and Worksheet wrap EPPlus worksheets and hand out Range objects holding only a
        ''' sheet and row and column bounds, so every property reads or writes package cells when
        ''' called; notes below mark where Excel behaves otherwise.
        ''' </summary>
        Private ReadOnly _libro As Workbook

        Friend Sub New(libro As Workbook)
            _libro = libro
        End Sub

        Private ReadOnly Property Hojas As ExcelWorksheets
            Get
                Return _libro.Paquete.Workbook.Worksheets
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Hojas.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Worksheet
            Get
                Dim hoja As ExcelWorksheet = Nothing
                If TypeOf Index Is String Then
                    hoja = Hojas.FirstOrDefault(Function(h) String.Equals(h.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                ElseIf CInt(Index) >= 1 AndAlso CInt(Index) <= Hojas.Count Then
                    hoja = Hojas.ElementAt(CInt(Index) - 1)
                End If
                ' A name or number matching no sheet throws IndexOutOfRangeException here, whereas
                ' Excel raises a COM error.
                If hoja Is Nothing Then Throw New IndexOutOfRangeException("Subíndice fuera del intervalo: hoja " & CStr(Index))
                Return New Worksheet(_libro, hoja)
            End Get
        End Property

        ''' <summary>Adds a sheet (Hoja2, Hoja3, …) before or after the one given, else before the
        ''' active sheet, and activates it.</summary>
        Public Function Add(Optional Before As Object = Nothing, Optional After As Object = Nothing) As Worksheet
            Dim n = Hojas.Count + 1
            Do While Hojas.Any(Function(h) String.Equals(h.Name, "Hoja" & n, StringComparison.OrdinalIgnoreCase))
                n += 1
            Loop
            Dim activa = _libro.HojaActiva.Name
            Dim nueva = Hojas.Add("Hoja" & n)
            If After IsNot Nothing Then
                Hojas.MoveAfter(nueva.Name, CType(After, Worksheet).Name)
            Else
                Hojas.MoveBefore(nueva.Name, If(Before Is Nothing, activa, CType(Before, Worksheet).Name))
            End If
            Dim hoja As New Worksheet(_libro, nueva)
            hoja.Activate()
            Return hoja
        End Function

        Public Function GetEnumerator() As IEnumerator(Of Worksheet) Implements IEnumerable(Of Worksheet).GetEnumerator
            Return Hojas.Select(Function(h) New Worksheet(_libro, h)).ToList().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class Worksheet
        Friend Const MaxFilas As Integer = 1048576
        Friend Const MaxColumnas As Integer = 16384
        Private ReadOnly _libro As Workbook
        Friend ReadOnly Hoja As ExcelWorksheet

        Friend Sub New(libro As Workbook, hoja As ExcelWorksheet)
            _libro = libro
            Me.Hoja = hoja
        End Sub

        Public Property Name As String
            Get
                Return Hoja.Name
            End Get
            Set(value As String)
                Hoja.Name = value
            End Set
        End Property

        ''' <summary>Every cell of the sheet; Cells(row, column) is one cell.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Hoja, 1, 1, MaxFilas, MaxColumnas, RangeKind.Cells)
            End Get
        End Property

        ''' <summary>Every row; Rows(n) is row n.</summary>
        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Hoja, 1, 1, MaxFilas, MaxColumnas, RangeKind.Rows)
            End Get
        End Property

        ''' <summary>Every column; Columns(n) is column n, Columns("A:C") columns A to C.</summary>
        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Hoja, 1, 1, MaxFilas, MaxColumnas, RangeKind.Columns)
            End Get
        End Property

        ''' <summary>Range("A1"), Range("A1:C3") or the block spanning two cells or ranges.</summary>
        Public Function Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Dim a = Bloque(Cell1)
            If Cell2 IsNot Nothing Then
                Dim b = Bloque(Cell2)
                a = New Range(Hoja, Math.Min(a.Fila1, b.Fila1), Math.Min(a.Col1, b.Col1),
                              Math.Max(a.Fila2, b.Fila2), Math.Max(a.Col2, b.Col2), RangeKind.Cells)
            End If
            Return a
        End Function

        Private Function Bloque(celda As Object) As Range
            If TypeOf celda Is Range Then Return CType(celda, Range)
            Dim dir As New ExcelAddress(CStr(celda))
            Return New Range(Hoja, dir.Start.Row, dir.Start.Column, dir.End.Row, dir.End.Column, RangeKind.Cells)
        End Function

        ''' <summary>Makes the sheet the workbook's active tab.</summary>
        Public Sub Activate()
            Hoja.View.TabSelected = True
        End Sub

        Public Sub [Select]()
            Activate()
        End Sub

        ''' <summary>Removes the sheet; a workbook keeps at least one.</summary>
        Public Sub Delete()
            ' Counts hidden sheets too, while Excel refuses only to delete the last visible sheet.
            If Hoja.Workbook.Worksheets.Count = 1 Then Throw New InvalidOperationException("Un libro debe contener al menos una hoja visible.")
            Hoja.Workbook.Worksheets.Delete(Hoja)
            Dim hojas = Hoja.Workbook.Worksheets
            hojas.ElementAt(Math.Min(Hoja.Workbook.View.ActiveTab, hojas.Count - 1)).View.TabSelected = True
        End Sub
    End Class

    Friend Enum RangeKind
        Cells
        Rows
        Columns
    End Enum

    ''' <summary>A block of cells (rows Fila1..Fila2, columns Col1..Col2) of one sheet.</summary>
    Public Class Range
        Friend ReadOnly Hoja As ExcelWorksheet
        Friend ReadOnly Fila1, Col1, Fila2, Col2 As Integer
        Private ReadOnly _tipo As RangeKind

        Friend Sub New(hoja As ExcelWorksheet, fila1 As Integer, col1 As Integer, fila2 As Integer, col2 As Integer, tipo As RangeKind)
            Me.Hoja = hoja
            Me.Fila1 = fila1 : Me.Col1 = col1 : Me.Fila2 = fila2 : Me.Col2 = col2
            _tipo = tipo
        End Sub

        Private ReadOnly Property Celdas As ExcelRange
            Get
                Return Hoja.Cells(Fila1, Col1, Fila2, Col2)
            End Get
        End Property

        ''' <summary>Within a Rows range Item(n) is the n-th row, within a Columns range the n-th
        ''' column (or the columns of an address such as "A:AF"); otherwise Item(row, column) is a
        ''' cell, counted from the range's first cell.</summary>
        Default Public ReadOnly Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Range
            Get
                If _tipo = RangeKind.Columns Then
                    If TypeOf RowIndex Is String Then
                        Dim dir As New ExcelAddress(CStr(RowIndex))
                        Return New Range(Hoja, Fila1, dir.Start.Column, Fila2, dir.End.Column, RangeKind.Columns)
                    End If
                    Dim c = Col1 + CInt(RowIndex) - 1
                    Return New Range(Hoja, Fila1, c, Fila2, c, RangeKind.Columns)
                End If
                If _tipo = RangeKind.Rows Then
                    ' An address such as "1:3" fails in CInt here, though Excel's Rows accepts it.
                    Dim f = Fila1 + CInt(RowIndex) - 1
                    Return New Range(Hoja, f, Col1, f, Col2, RangeKind.Rows)
                End If
                Dim fila As Integer, col As Integer
                If ColumnIndex Is Nothing Then
                    ' One index counts cells across each row of the range in turn.
                    Dim ancho = Col2 - Col1 + 1
                    fila = Fila1 + (CInt(RowIndex) - 1) \ ancho
                    col = Col1 + (CInt(RowIndex) - 1) Mod ancho
                Else
                    fila = Fila1 + CInt(RowIndex) - 1
                    ' A column letter, as in Cells(1, "A"), fails in CInt here, though Excel
                    ' accepts it.
                    col = Col1 + CInt(ColumnIndex) - 1
                End If
                Return New Range(Hoja, fila, col, fila, col, RangeKind.Cells)
            End Get
        End Property

        ''' <summary>One cell's value (a date for a date-formatted number), or a 1-based array of the
        ''' block's values. Setting a 2-D array fills the block from its first element; any other
        ''' value goes into every cell.</summary>
        Public Property Value As Object
            Get
                Return Valores(True)
            End Get
            Set(value As Object)
                Asigna(value)
            End Set
        End Property

        ''' <summary>As Value, but dates stay numbers.</summary>
        Public Property Value2 As Object
            Get
                Return Valores(False)
            End Get
            Set(value As Object)
                Asigna(value)
            End Set
        End Property

        ''' <summary>The first cell as displayed.</summary>
        Public ReadOnly Property Text As String
            Get
                ' Gives the first cell's text even for a block, where Excel gives Null when the
                ' texts differ.
                Return Hoja.Cells(Fila1, Col1).Text
            End Get
        End Property

        Private Function Valores(fechas As Boolean) As Object
            If Fila1 = Fila2 AndAlso Col1 = Col2 Then Return Valor(Fila1, Col1, fechas)
            Dim datos = Array.CreateInstance(GetType(Object), {Fila2 - Fila1 + 1, Col2 - Col1 + 1}, {1, 1})
            For f = Fila1 To Fila2
                For c = Col1 To Col2
                    datos.SetValue(Valor(f, c, fechas), f - Fila1 + 1, c - Col1 + 1)
                Next
            Next
            Return datos
        End Function

        Private Function Valor(fila As Integer, col As Integer, fechas As Boolean) As Object
            Dim celda = Hoja.Cells(fila, col)
            Dim v = celda.Value
            If fechas AndAlso TypeOf v Is Double Then
                Dim formato = celda.Style.Numberformat
                ' Only built-in formats 14 to 22 or formats containing "yy" yield a Date; Excel
                ' also gives a Date for other date formats such as "d/m", and a Decimal for
                ' currency formats, which stay Double here.
                If (formato.NumFmtID >= 14 AndAlso formato.NumFmtID <= 22) OrElse formato.Format.ToLower().Contains("yy") Then
                    Return DateTime.FromOADate(CDbl(v))
                End If
            End If
            Return v
        End Function

        Private Sub Asigna(valor As Object)
            Dim datos = TryCast(valor, Array)
            If datos IsNot Nothing AndAlso datos.Rank = 2 Then
                Dim f0 = datos.GetLowerBound(0), c0 = datos.GetLowerBound(1)
                ' Cells past the array's bounds keep their values, where Excel writes #N/A into
                ' them.
                For f = 0 To Math.Min(Fila2 - Fila1, datos.GetUpperBound(0) - f0)
                    For c = 0 To Math.Min(Col2 - Col1, datos.GetUpperBound(1) - c0)
                        PonCelda(Fila1 + f, Col1 + c, datos.GetValue(f0 + f, c0 + c))
                    Next
                Next
            Else
                ' A one-dimensional array goes whole into every cell here; Excel spreads its
                ' elements across each row.
                For f = Fila1 To Fila2
                    For c = Col1 To Col2
                        PonCelda(f, c, valor)
                    Next
                Next
            End If
        End Sub

        ''' <summary>DBNull leaves the cell empty; a date gets a date format, as Excel gives it.</summary>
        Private Sub PonCelda(fila As Integer, col As Integer, v As Object)
            Dim celda = Hoja.Cells(fila, col)
            If TypeOf v Is DBNull Then v = Nothing
            celda.Value = v
            ' The format is fixed at dd/mm/yyyy, not the system short-date format Excel applies.
            If TypeOf v Is Date AndAlso celda.Style.Numberformat.NumFmtID = 0 Then celda.Style.Numberformat.Format = "dd/mm/yyyy"
        End Sub

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Celdas, Nothing)
            End Get
        End Property

        Public ReadOnly Property Interior As Interior
            Get
                Return New Interior(Celdas, Nothing)
            End Get
        End Property

        Public ReadOnly Property FormatConditions As FormatConditions
            Get
                Return New FormatConditions(Me)
            End Get
        End Property

        ''' <summary>An XlHAlign value (the old 2/3/4 for left/center/right are taken too).</summary>
        Public Property HorizontalAlignment As Object
            Get
                Select Case Celdas.Style.HorizontalAlignment
                    Case ExcelHorizontalAlignment.Center : Return XlHAlign.xlHAlignCenter
                    Case ExcelHorizontalAlignment.Right : Return XlHAlign.xlHAlignRight
                    ' Left alignment also reads back as 1 (general), not Excel's xlLeft (-4131).
                    Case Else : Return 1
                End Select
            End Get
            Set(value As Object)
                Select Case CInt(value)
                    Case XlHAlign.xlHAlignCenter, 3 : Celdas.Style.HorizontalAlignment = ExcelHorizontalAlignment.Center
                    Case XlHAlign.xlHAlignRight, 4 : Celdas.Style.HorizontalAlignment = ExcelHorizontalAlignment.Right
                    Case -4131, 2 : Celdas.Style.HorizontalAlignment = ExcelHorizontalAlignment.Left
                    Case Else : Celdas.Style.HorizontalAlignment = ExcelHorizontalAlignment.General
                End Select
            End Set
        End Property

        Public Property NumberFormat As Object
            Get
                Return Celdas.Style.Numberformat.Format
            End Get
            Set(value As Object)
                Celdas.Style.Numberformat.Format = CStr(value)
            End Set
        End Property

        Public Property WrapText As Boolean
            Get
                Return Celdas.Style.WrapText
            End Get
            Set(value As Boolean)
                Celdas.Style.WrapText = value
            End Set
        End Property

        ''' <summary>The width of the first column; setting it sets every column of the range.</summary>
        Public Property ColumnWidth As Double
            Get
                Return Hoja.Column(Col1).Width
            End Get
            Set(value As Double)
                For c = Col1 To Col2
                    Hoja.Column(c).Width = value
                Next
            End Set
        End Property

        ''' <summary>Whether the range's columns (a Columns range) or rows are hidden.</summary>
        Public Property Hidden As Boolean
            Get
                ' A range that is not a Columns range hides its rows here, even when it is not
                ' whole rows, which Excel rejects.
                Return If(_tipo = RangeKind.Columns, Hoja.Column(Col1).Hidden, Hoja.Row(Fila1).Hidden)
            End Get
            Set(value As Boolean)
                If _tipo = RangeKind.Columns Then
                    For c = Col1 To Col2
                        Hoja.Column(c).Hidden = value
                    Next
                Else
                    For f = Fila1 To Fila2
                        Hoja.Row(f).Hidden = value
                    Next
                End If
            End Set
        End Property

        Public Sub Merge()
            Celdas.Merge = True
        End Sub

        ''' <summary>Fits the range's columns to the cells in use.</summary>
        Public Sub AutoFit()
            ' Always fits column widths, and only over used rows; Excel's AutoFit on rows fits row
            ' heights instead.
            If Hoja.Dimension Is Nothing Then Return
            Dim ultima = Math.Min(Fila2, Hoja.Dimension.End.Row)
            Hoja.Cells(Math.Min(Fila1, ultima), Col1, ultima, Col2).AutoFitColumns()
        End Sub

        ''' <summary>Makes the range's first cell the active cell of its sheet.</summary>
        Public Sub [Select]()
            ' Only the active cell is recorded; the block does not become the sheet's selection as
            ' in Excel.
            Hoja.View.ActiveCell = ExcelCellBase.GetAddress(Fila1, Col1)
        End Sub
    End Class

    ''' <summary>The font of a range, or of a conditional format (dxf), which has only bold, italic
    ''' and color.</summary>
    Public Class Font
        Private ReadOnly _celdas As ExcelRange
        Private ReadOnly _dxf As ExcelDxfStyleConditionalFormatting

        Friend Sub New(celdas As ExcelRange, dxf As ExcelDxfStyleConditionalFormatting)
            _celdas = celdas
            _dxf = dxf
        End Sub

        Public Property Name As String
            Get
                Return _celdas.Style.Font.Name
            End Get
            Set(value As String)
                _celdas.Style.Font.Name = value
            End Set
        End Property

        Public Property Size As Double
            Get
                Return _celdas.Style.Font.Size
            End Get
            Set(value As Double)
                _celdas.Style.Font.Size = CSng(value)
            End Set
        End Property

        Public Property Bold As Boolean
            Get
                Return If(_dxf Is Nothing, _celdas.Style.Font.Bold, _dxf.Font.Bold.GetValueOrDefault())
            End Get
            Set(value As Boolean)
                If _dxf Is Nothing Then _celdas.Style.Font.Bold = value Else _dxf.Font.Bold = value
            End Set
        End Property

        Public Property Italic As Boolean
            Get
                Return If(_dxf Is Nothing, _celdas.Style.Font.Italic, _dxf.Font.Italic.GetValueOrDefault())
            End Get
            Set(value As Boolean)
                If _dxf Is Nothing Then _celdas.Style.Font.Italic = value Else _dxf.Font.Italic = value
            End Set
        End Property

        ''' <summary>An RGB() value.</summary>
        Public Property Color As Object
            Get
                ' An unset color gives Nothing here, where Excel gives 0 for a font.
                Return If(_dxf Is Nothing, Colores.DeArgb(_celdas.Style.Font.Color.Rgb), Colores.DeColor(_dxf.Font.Color.Color))
            End Get
            Set(value As Object)
                If _dxf Is Nothing Then _celdas.Style.Font.Color.SetColor(Colores.ARgb(value)) Else _dxf.Font.Color.Color = Colores.ARgb(value)
            End Set
        End Property
    End Class

    ''' <summary>The solid fill of a range or of a conditional format.</summary>
    Public Class Interior
        Private ReadOnly _celdas As ExcelRange
        Private ReadOnly _dxf As ExcelDxfStyleConditionalFormatting

        Friend Sub New(celdas As ExcelRange, dxf As ExcelDxfStyleConditionalFormatting)
            _celdas = celdas
            _dxf = dxf
        End Sub

        ''' <summary>An RGB() value.</summary>
        Public Property Color As Object
            Get
                ' An unfilled cell gives Nothing here, where Excel gives 16777215 (white).
                Return If(_dxf Is Nothing, Colores.DeArgb(_celdas.Style.Fill.BackgroundColor.Rgb), Colores.DeColor(_dxf.Fill.BackgroundColor.Color))
            End Get
            Set(value As Object)
                If _dxf Is Nothing Then
                    _celdas.Style.Fill.PatternType = ExcelFillStyle.Solid
                    _celdas.Style.Fill.BackgroundColor.SetColor(Colores.ARgb(value))
                Else
                    _dxf.Fill.PatternType = ExcelFillStyle.Solid
                    _dxf.Fill.BackgroundColor.Color = Colores.ARgb(value)
                End If
            End Set
        End Property
    End Class

    Public Class FormatConditions
        Private ReadOnly _rango As Range

        Friend Sub New(rango As Range)
            _rango = rango
        End Sub

        ''' <summary>An xlExpression condition: the formula (relative to the range's first cell)
        ''' decides which cells take the condition's font and fill.</summary>
        Public Function Add(Type As XlFormatConditionType, Optional [Operator] As Object = Nothing, Optional Formula1 As Object = Nothing) As FormatCondition
            If Type <> XlFormatConditionType.xlExpression Then Throw New NotSupportedException("Tipo de condición no soportado: " & Type)
            Dim r = _rango
            Dim regla = r.Hoja.ConditionalFormatting.AddExpression(New ExcelAddress(r.Fila1, r.Col1, r.Fila2, r.Col2))
            Dim formula = CStr(Formula1)
            ' The formula is taken relative to the range's first cell, while Excel reads it
            ' relative to the active cell; Operator is ignored.
            regla.Formula = If(formula.StartsWith("="), formula.Substring(1), formula)
            Return New FormatCondition(regla)
        End Function
    End Class

    Public Class FormatCondition
        Private ReadOnly _regla As IExcelConditionalFormattingExpression

        Friend Sub New(regla As IExcelConditionalFormattingExpression)
            _regla = regla
        End Sub

        Public ReadOnly Property Formula1 As String
            Get
                Return "=" & _regla.Formula
            End Get
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Nothing, _regla.Style)
            End Get
        End Property

        Public ReadOnly Property Interior As Interior
            Get
                Return New Interior(Nothing, _regla.Style)
            End Get
        End Property
    End Class

    ''' <summary>RGB() values (red + green*256 + blue*65536) to and from colors.</summary>
    Friend Module Colores
        Function ARgb(valor As Object) As System.Drawing.Color
            Dim n = CInt(valor)
            Return System.Drawing.Color.FromArgb(n And &HFF, (n >> 8) And &HFF, (n >> 16) And &HFF)
        End Function

        Function DeColor(c As System.Drawing.Color?) As Object
            If Not c.HasValue Then Return Nothing
            Return CInt(c.Value.R) + CInt(c.Value.G) * 256 + CInt(c.Value.B) * 65536
        End Function

        Function DeArgb(argb As String) As Object
            If String.IsNullOrEmpty(argb) Then Return Nothing
            Return DeColor(System.Drawing.Color.FromArgb(Convert.ToInt32(argb, 16)))
        End Function
    End Module

End Namespace
