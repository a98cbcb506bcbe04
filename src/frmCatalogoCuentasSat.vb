' Lists the SAT account catalogue from table CuentasCtbSat in a grid, indenting each account by
' its level, and can load the same rows into a typed table for a Crystal report. EstableceSql
' supplies the one query that both RellenaGrid and GeneraReporteCuentasSAT run on the shared
' connection Glb_cnnServer. The grid fills only when Refrescar is clicked, while the report
' rebuilds DtCuentas on every run and binds to it.
Imports System.Data.SqlClient
Public Class frmCatalogoCuentasSat
    ''' <summary>
    ''' Kept between report runs. GeneraReporteCuentasSAT clears and refills it each time, and
    ''' BtnReporte_Click passes it to the report as its data source.
    ''' </summary>
    Private DtCuentas As New dsContabilidad.rptCuentasCtbSATDataTable
    Private RowTemp As DataRow

    Private Sub FormateaGrid()
        Grid.Columns("ColNivel").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' The query has no WHERE or ORDER BY, so every row is returned in whatever order the server
    ''' chooses.
    ''' </summary>
    Private Function EstableceSql() As String
        Dim StrSql As String = ""
        StrSql = "" & _
            " Select    " & _
            " Cuenta,   " & _
            " Nivel,    " & _
            " Nombre    " & _
            " From CuentasCtbSat    "
        Return StrSql
    End Function

    Private Sub CmdRefrescar_Click(sender As Object, e As System.EventArgs) Handles CmdRefrescar.Click
        RellenaGrid()
    End Sub

    Private Sub RellenaGrid()
        Dim Row As Integer
        Dim J As Object
        On Error GoTo Err_RellenaGrid
        Dim StrSql As String = EstableceSql()
        Dim Cmd As New SqlClient.SqlCommand(StrSql, Glb_cnnServer)
        Dim mNivel As String
        Dim mCuenta As String
        Dim Rs As SqlClient.SqlDataReader
        ' The reader opens before the wait cursor is set. If ExecuteReader fails, control jumps to
        ' the handler with Rs still Nothing, so no close is attempted.
        Rs = Cmd.ExecuteReader
        Me.Cursor = Cursors.WaitCursor
        Grid.Rows.Clear()
        Barra.Value = 0
        If Rs.HasRows Then
            Do While Rs.Read
                mCuenta = ""
                mNivel = ""
                ' Each level adds four spaces before the name and two before the code. For
                ' example, level 2 gives eight and four spaces, and level 0 gets no padding.
                If Rs("Nivel") >= 1 Then
                    For J = 1 To Rs("nivel") Step 1
                        mCuenta = mCuenta & "    "
                        mNivel = mNivel & "  "
                    Next
                End If

                mCuenta = mCuenta & Rs("nombre") & ""
                mNivel = mNivel & Rs("Cuenta") & ""

                Grid.Rows.Add(Trim(Rs("Nivel")), mNivel, mCuenta)
                ' Level 0 rows are the top of the hierarchy and are coloured so they stand out.
                If Trim(Rs("Nivel")) = "0" Then
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightCyan
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Blue
                End If
                ' Value is set before Maximum is raised. It therefore equals the previous Maximum
                ' and never goes above it. For example, on the third row Value becomes 3 against a
                ' Maximum of 3, and Maximum then becomes 4.
                Row += 1
                Barra.Value = Row
                Barra.Maximum = Row + 1
            Loop
        End If
        Barra.Value = Barra.Maximum
        ' Row counts only data rows, not the yellow blank row added next.
        Me.Text = My.Application.Info.ProductName & " ( " & Row & " Cuentas Encontradas)"
        Me.Cursor = Cursors.Default
        ' The blank yellow row is appended after the data even when the query returned nothing.
        Grid.Rows.Add("", "", "")
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow
        Rs.Close()
        Rs = Nothing
        On Error GoTo 0
        Exit Sub
Err_RellenaGrid:
        Me.Cursor = Cursors.Default
        If Rs IsNot Nothing Then Rs.Close()
        Rs = Nothing
        MsgBox(Err.Description, , "Error (RellenaGrid)")
    End Sub

    Private Sub frmCatalogoCuentasSat_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        btnMostrar(CmdRefrescar)
        FormateaGrid()
    End Sub

    Private Sub frmCatalogoCuentasSat_SizeChanged(sender As Object, e As System.EventArgs) Handles MyBase.SizeChanged
        On Error Resume Next
        ' Any error from resizing is ignored. The tab's height follows the form height minus the
        ' filter frame and a 40-pixel margin.
        SsTab.Height = Me.Height - FrameConsultas.Height - 40
    End Sub

    Private Sub BtnExporta_a_Excel_Click(sender As Object, e As System.EventArgs) Handles BtnExporta_a_Excel.Click
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel",
                  MsgBoxStyle.Question + MsgBoxStyle.YesNo,
                  "Exportar a Excel") = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub CmdImportarCuentas_Click(sender As Object, e As System.EventArgs) Handles CmdImportarCuentas.Click
        Dim RegresoValor As Integer
        RegresoValor = NumeroCuentasCatalogoSAT()
        ' The import screen opens when the catalogue is empty, or when the user agrees to replace it.
        If RegresoValor < 1 OrElse MsgBox("El Catalogo del SAT ya tiene Cuentas , deseas Remplazarlo ?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Remplazar Catalogo de Cuentas del SAT") = MsgBoxResult.Yes Then
            frmImpCuentasCtbSAT.MdiParent = MdiPrincipal
            frmImpCuentasCtbSAT.WindowState = FormWindowState.Maximized
            frmImpCuentasCtbSAT.Show()
            Me.Close()
        End If
    End Sub

    Private Sub BtnReporte_Click(sender As Object, e As System.EventArgs) Handles BtnReporte.Click
        Dim FrmNvo As FrmReporte
        If MsgBox("Deseas Generar El Reporte del Codigo Agrupador de Cuentas del SAT ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Generar Reporte de Codigo Agrupador SAT") = MsgBoxResult.Yes Then
            ' The report opens only when rows were loaded without error.
            If GeneraReporteCuentasSAT() Then
                FrmNvo = New FrmReporte
                NombreReporteCrystal = "rptCuentasCtbSAT.rpt"
                ' The file path is built as GlbRutaAccesoReportes\<application
                ' title>\rptCuentasCtbSAT.rpt.
                Reporte.Load(GlbRutaAccesoReportes & "\" & My.Application.Info.Title & "\" & NombreReporteCrystal)
                ' The Empresa formula is given an empty string literal in Crystal formula syntax.
                Reporte.DataDefinition.FormulaFields("Empresa").Text = "''"
                Reporte.SetDataSource(DtCuentas)
                FrmNvo.Text = "Reporte De Codigo Agrupador de Cuentas del SAT"
                FrmNvo.Visor.ReportSource = Reporte
                FrmNvo.WindowState = FormWindowState.Maximized
                FrmNvo.Show()
            End If
        End If
    End Sub

    Private Function GeneraReporteCuentasSAT() As Boolean
        On Error GoTo ErrGeneraReporteCuentasSAT
        Dim StrSql As String = EstableceSql()
        ' The result stays False unless at least one row is read, and the error handler sets it
        ' back to False.
        GeneraReporteCuentasSAT = False
        Dim Cmd As New SqlClient.SqlCommand(StrSql, Glb_cnnServer)
        Dim Rs As SqlClient.SqlDataReader
        Rs = Cmd.ExecuteReader
        Me.Cursor = Cursors.WaitCursor
        DtCuentas.Rows.Clear()
        If Rs.HasRows Then
            Do While Rs.Read
                RowTemp = DtCuentas.NewRow
                ' Values are trimmed before storage, so the report receives them without padding.
                RowTemp("Cuenta") = Trim(Rs("Cuenta"))
                RowTemp("Nombre") = Trim(Rs("Nombre"))
                RowTemp("Nivel") = Trim(Rs("Nivel"))
                DtCuentas.Rows.Add(RowTemp)
            Loop
            GeneraReporteCuentasSAT = True
        End If
        Me.Cursor = Cursors.Default
        Rs.Close()
        Rs = Nothing
        On Error GoTo 0
        Exit Function
ErrGeneraReporteCuentasSAT:
        If Rs IsNot Nothing Then Rs.Close()
        Rs = Nothing
        Me.Cursor = Cursors.Default
        GeneraReporteCuentasSAT = False
        MsgBox(Err.Description, , "Error ( GeneraReporteCuentasSAT )")
    End Function

    Private Sub CmdRegresar_Click(sender As Object, e As System.EventArgs) Handles CmdRegresar.Click
        Me.Close()
    End Sub
End Class
