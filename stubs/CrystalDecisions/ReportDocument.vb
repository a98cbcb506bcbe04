' Stand-in for Crystal Reports' CrystalDecisions.CrystalReports.Engine.ReportDocument: no .rpt is
' rendered; the document records the report file, its formula fields and its data source, which
' CrystalReportViewer shows.
Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private _dataDefinition As New DataDefinition

        ''' <summary>The report file last loaded.</summary>
        Public ReadOnly Property FileName As String

        ''' <summary>The rows the report prints (the table given to SetDataSource).</summary>
        Public ReadOnly Property DataSource As DataTable

        Public ReadOnly Property DataDefinition As DataDefinition
            Get
                Return _dataDefinition
            End Get
        End Property

        ''' <summary>Loading a report starts it afresh: no formula values, no data.</summary>
        Public Sub Load(filename As String)
            _FileName = filename
            _DataSource = Nothing
            _dataDefinition = New DataDefinition
        End Sub

        Public Sub SetDataSource(table As DataTable)
            _DataSource = table
        End Sub

        ''' <summary>A data set supplies its first table.</summary>
        Public Sub SetDataSource(data As DataSet)
            _DataSource = If(data.Tables.Count > 0, data.Tables(0), Nothing)
        End Sub
    End Class

    Public Class DataDefinition
        Public ReadOnly Property FormulaFields As New FormulaFieldDefinitions
    End Class

    ''' <summary>The report's formula fields by name, in the order they were first set.</summary>
    Public Class FormulaFieldDefinitions
        Inherits List(Of FormulaFieldDefinition)

        Default Public Overloads ReadOnly Property Item(name As String) As FormulaFieldDefinition
            Get
                Dim campo = Find(Function(f) String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase))
                If campo Is Nothing Then
                    campo = New FormulaFieldDefinition(name)
                    Add(campo)
                End If
                Return campo
            End Get
        End Property
    End Class

    Public Class FormulaFieldDefinition
        Public ReadOnly Property Name As String
        ''' <summary>The formula as Crystal source, e.g. a quoted string literal 'text'.</summary>
        Public Property Text As String = ""

        Public Sub New(name As String)
            _Name = name
        End Sub

        ''' <summary>What the formula prints: a string literal loses its quotes.</summary>
        Public ReadOnly Property Value As String
            Get
                Dim t = If(Text, "").Trim()
                If t.Length >= 2 AndAlso t.StartsWith("'") AndAlso t.EndsWith("'") Then t = t.Substring(1, t.Length - 2)
                Return t
            End Get
        End Property
    End Class

End Namespace
