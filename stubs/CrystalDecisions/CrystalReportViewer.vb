' Stand-in for Crystal Reports' CrystalDecisions.Windows.Forms.CrystalReportViewer: shows the
' ReportDocument it is given as its report file name (title), its formula fields (name = value)
' and its data rows in a grid.
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Enum ToolPanelViewType
        None
        GroupTree
        ParameterPanel
    End Enum

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly _titulo As New Label With {.Dock = DockStyle.Top, .Height = 24, .Name = "Titulo",
            .Font = New Font(SystemFonts.DefaultFont.FontFamily, 11, FontStyle.Bold)}
        Private ReadOnly _formulas As New ListBox With {.Dock = DockStyle.Top, .Height = 120, .Name = "Formulas"}
        Private ReadOnly _datos As New DataGridView With {.Dock = DockStyle.Fill, .Name = "Datos", .ReadOnly = True,
            .AllowUserToAddRows = False, .AllowUserToDeleteRows = False}
        Private _reportSource As Object

        Public Sub New()
            ' Fill first, then the top bars, so the grid takes what is left below them.
            Controls.Add(_datos)
            Controls.Add(_formulas)
            Controls.Add(_titulo)
        End Sub

        Public Property ActiveViewIndex As Integer = -1
        Public Property ToolPanelView As ToolPanelViewType = ToolPanelViewType.GroupTree

        ''' <summary>The ReportDocument shown; setting it shows it.</summary>
        Public Property ReportSource As Object
            Get
                Return _reportSource
            End Get
            Set(value As Object)
                _reportSource = value
                RefreshReport()
            End Set
        End Property

        ''' <summary>Shows the report source again as it is now.</summary>
        Public Sub RefreshReport()
            Dim rpt = TryCast(_reportSource, ReportDocument)
            _formulas.Items.Clear()
            If rpt Is Nothing Then
                _titulo.Text = ""
                _datos.DataSource = Nothing
                Return
            End If
            _titulo.Text = IO.Path.GetFileName(If(rpt.FileName, "").Replace("\"c, "/"c))
            For Each f In rpt.DataDefinition.FormulaFields
                _formulas.Items.Add(f.Name & " = " & f.Value)
            Next
            _datos.DataSource = rpt.DataSource
        End Sub
    End Class

End Namespace
