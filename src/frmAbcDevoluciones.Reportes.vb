' Builds and shows the IVA refund reports for the refunds form, and handles its accept, cancel and
' exit buttons. Each report button asks for confirmation and then runs one of three query
' builders. Their SQL is filtered by the date pickers, the company, the status combo and the
' provider box. The reader rows are copied into the shared DtCuentas table, and only when at least
' one row came back does the handler load a Crystal report into the shared Reporte object, set its
' title formulas and show it maximized in a FrmReporte window. The accept button checks the
' provider and cheque, then dispatches on AccionDevoluciones to the matching insert, modify,
' delete, cancel, update or revert routine.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Partial Public Class frmAbcDevoluciones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Detailed report: one row per invoice and cheque, built by GeneraReporteIVADet and rendered
    ''' with rptDevolucionesIVADet2.rpt. Answering No to the prompt leaves DtCuentas and the report
    ''' untouched.
    ''' </summary>
    Private Sub BtnReporteDetallado_Click(sender As Object, e As EventArgs) Handles BtnReporteDetallado.Click
        If MsgBox("Deseas Generar El Reporte IVA Detallado de la Empresa: " & Trim(glb_Id_Empresa), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Generar Reporte de Devoluciones de IVA Detallado") = MsgBoxResult.No Then
            Exit Sub
        End If
        ' GeneraReporteIVADet returns False both after its own error message and when the query
        ' finds no rows; in the empty case the click simply ends with no report and no message.
        If Not GeneraReporteIVADet() Then
            Exit Sub
        End If
        Dim FRep = New FrmReporte() 'La variable para el formulario reporte
        NombreReporteCrystal = "rptDevolucionesIVADet2.rpt"
        ' The path is report folder, then a subfolder named after the application title, then the
        ' file name, so the .rpt must sit in that per-application subfolder.
        Reporte.Load(GlbRutaAccesoReportes & "\" & My.Application.Info.Title & "\" & NombreReporteCrystal)
        ' Formula text is evaluated by Crystal as an expression, so the whole caption is wrapped
        ' in single quotes to make it a string literal. It shows the company id, both dates and
        ' the raw status text.
        Reporte.DataDefinition.FormulaFields("Filtro").Text = "'Reporte de : " & Trim(Glb_Id_Empresa) _
            & " Del " & Format(dpFechaIni.Value, "dd/MM/yyy") & " Al " & Format(dpFechaFin.Value, "dd/MM/yyyy") _
            & ", Estatus = " & Trim(CboEstatusConsulta.Text) & "'"
        ' Single quotes in the company name are doubled so a name such as A'B stays inside the
        ' quoted Crystal literal instead of ending it early.
        Reporte.DataDefinition.FormulaFields("Empresa").Text = "'" & Replace(TraerNombreEmpresa(Glb_Id_Empresa), "'", "''") & "'"
        ' The report is bound to the DtCuentas rows that GeneraReporteIVADet just filled; the
        ' report's field names must match that table's columns.
        Reporte.SetDataSource(DtCuentas)
        FRep.Text = "Reporte De Devoluciones de IVA Detallado"
        FRep.Visor.ReportSource = Reporte
        FRep.WindowState = FormWindowState.Maximized
        FRep.Show()
    End Sub

    Private Sub AgregaParametros(ByVal Cmd As SqlClient.SqlCommand)
        Cmd.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))
        Cmd.Parameters.AddWithValue("@Estatus", Trim(CboEstatusConsulta.Text))
        Cmd.Parameters.AddWithValue("@Proveedor", Trim(txtProveedor.Text))
    End Sub

    ''' <summary>
    ''' Fills DtCuentas from SqlReporte with one row per provider, movement type, rate, month and
    ''' status. Returns True only when the query produced rows; returns False on no rows or on any
    ''' runtime error, which On Error sends to Err_Llena.
    ''' </summary>
    Private Function GeneraReporteIVA() As Boolean
        On Error GoTo Err_Llena
        Dim RsMovimSelecc As SqlClient.SqlDataReader
        Dim SqlReporte As String
        Dim CmdMoviSelecc As SqlClient.SqlCommand
        GeneraReporteIVA = False
        SqlReporte = Me.SqlReporte()
        CmdMoviSelecc = New SqlClient.SqlCommand(SqlReporte, Glb_cnnServer())
        AgregaParametros(CmdMoviSelecc)
        RsMovimSelecc = CmdMoviSelecc.ExecuteReader
        Cursor = Cursors.WaitCursor
        ' Existing rows are cleared before reading, so an empty result leaves the table empty
        ' rather than holding the previous report's data.
        DtCuentas.Rows.Clear()
        ' The function result stays False unless HasRows is true; callers use that to skip showing
        ' an empty report.
        If RsMovimSelecc.HasRows Then
            Do While RsMovimSelecc.Read
                RowTemp = DtCuentas.NewRow()
                RowTemp.Item("empresa") = Trim(RsMovimSelecc("empresa"))
                RowTemp.Item("TipoMov") = Trim(RsMovimSelecc("TipoMov"))
                RowTemp.Item("Proveedor") = Trim(RsMovimSelecc("Proveedor"))
                RowTemp.Item("Nombre") = Trim(RsMovimSelecc("Nombre"))
                ' Hyphens are removed from the RFC before trimming, e.g. "ABC-123" is stored as
                ' "ABC123".
                RowTemp.Item("RFC") = Trim(Replace(RsMovimSelecc("RFC"), "-", ""))
                RowTemp.Item("Fact") = Trim(RsMovimSelecc("Fact"))
                RowTemp.Item("Ejercicio") = Trim(RsMovimSelecc("Ejercicio"))
                RowTemp.Item("Periodo") = Trim(RsMovimSelecc("Periodo"))
                RowTemp.Item("Tasa") = Trim(RsMovimSelecc("Tasa"))
                ' FormatNumber with 0 decimals rounds and adds grouping from the current culture,
                ' e.g. 1234.56 becomes "1,235" under a comma-grouping culture, so these columns
                ' hold text rather than numbers.
                RowTemp.Item("SubTotal") = FormatNumber(RsMovimSelecc("SubTotal"), 0)
                RowTemp.Item("IVA") = FormatNumber(RsMovimSelecc("IVA"), 0)
                DtCuentas.Rows.Add(RowTemp)
            Loop
            GeneraReporteIVA = True
        End If
        Cursor = Cursors.Default
        RsMovimSelecc.Close()
        RsMovimSelecc = Nothing
        Exit Function
' Reached from any failing statement above. It closes the reader if one was opened, restores the
' cursor, reports Err.Description and returns False.
Err_Llena:
        ' The reader is Nothing when the failure happened before ExecuteReader returned, hence the
        ' check before closing.
        If RsMovimSelecc IsNot Nothing Then RsMovimSelecc.Close()
        RsMovimSelecc = Nothing
        Cursor = Cursors.Default
        GeneraReporteIVA = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( GeneraReporteIVA )")
    End Function

    ''' <summary>
    ''' Same flow as GeneraReporteIVA but reads SqlReporteDet, adding the cheque, invoice date and
    ''' Importe columns and dropping Tasa and Fact.
    ''' </summary>
    Private Function GeneraReporteIVADet() As Boolean
        On Error GoTo Err_Llena
        Dim RsMovimSelecc As SqlClient.SqlDataReader
        Dim SqlReporte As String
        Dim CmdMoviSelecc As SqlClient.SqlCommand
        GeneraReporteIVADet = False
        SqlReporte = Me.SqlReporteDet()
        CmdMoviSelecc = New SqlClient.SqlCommand(SqlReporte, Glb_cnnServer())
        AgregaParametros(CmdMoviSelecc)
        RsMovimSelecc = CmdMoviSelecc.ExecuteReader
        Cursor = Cursors.WaitCursor
        DtCuentas.Rows.Clear()
        If RsMovimSelecc.HasRows Then
            Do While RsMovimSelecc.Read
                RowTemp = DtCuentas.NewRow()
                RowTemp.Item("empresa") = Trim(RsMovimSelecc("empresa"))
                RowTemp.Item("TipoMov") = Trim(RsMovimSelecc("TipoMov"))
                RowTemp.Item("Proveedor") = Trim(RsMovimSelecc("Proveedor"))
                RowTemp.Item("Nombre") = Trim(RsMovimSelecc("Nombre"))
                RowTemp.Item("RFC") = Trim(Replace(RsMovimSelecc("RFC"), "-", ""))
                RowTemp.Item("Cheque") = Trim(RsMovimSelecc("Cheque"))
                ' The invoice date is stored as dd/MM/yyyy text, e.g. 2024-03-05 becomes
                ' "05/03/2024".
                RowTemp.Item("FechaFact") = Format(RsMovimSelecc("FechaFact"), "dd/MM/yyyy")
                RowTemp.Item("Ejercicio") = Trim(RsMovimSelecc("Ejercicio"))
                RowTemp.Item("Periodo") = Trim(RsMovimSelecc("Periodo"))
                ' The query aliases this column Subtotal. SqlDataReader name lookup falls back to
                ' a case-insensitive match, so "SubTotal" still finds it. SubTotal and Importe
                ' keep 2 decimals while IVA is rounded to whole units.
                RowTemp.Item("SubTotal") = FormatNumber(RsMovimSelecc("SubTotal"), 2)
                RowTemp.Item("Importe") = FormatNumber(RsMovimSelecc("Importe"), 2)
                RowTemp.Item("IVA") = FormatNumber(RsMovimSelecc("IVA"), 0)
                DtCuentas.Rows.Add(RowTemp)
            Loop
            GeneraReporteIVADet = True
        End If
        Cursor = Cursors.Default
        RsMovimSelecc.Close()
        RsMovimSelecc = Nothing
        Exit Function
Err_Llena:
        If RsMovimSelecc IsNot Nothing Then RsMovimSelecc.Close()
        RsMovimSelecc = Nothing
        Cursor = Cursors.Default
        GeneraReporteIVADet = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( GeneraReporteIVADet )")
    End Function

    ''' <summary>
    ''' Fills DtCuentas from SqlReporteDetalle2 with one row per company, cheque and month, for the
    ''' per-cheque summary. The flow matches the other two generators, including returning False on
    ''' no rows or on error.
    ''' </summary>
    Private Function GeneraReporteIVADetCheque() As Boolean
        On Error GoTo Err_Llena
        Dim RsMovimSelecc As SqlClient.SqlDataReader
        Dim SqlReporte As String
        Dim CmdMoviSelecc As SqlClient.SqlCommand
        GeneraReporteIVADetCheque = False
        SqlReporte = Me.SqlReporteDetalle2()
        CmdMoviSelecc = New SqlClient.SqlCommand(SqlReporte, Glb_cnnServer())
        AgregaParametros(CmdMoviSelecc)
        RsMovimSelecc = CmdMoviSelecc.ExecuteReader
        Cursor = Cursors.WaitCursor
        DtCuentas.Rows.Clear()
        If RsMovimSelecc.HasRows Then
            Do While RsMovimSelecc.Read
                RowTemp = DtCuentas.NewRow()
                ' DataTable column lookup ignores case here, so "Empresa" reaches the same column
                ' the other generators write as "empresa".
                RowTemp.Item("Empresa") = Trim(RsMovimSelecc("Empresa"))
                ' The per-cheque query returns no movement type or provider columns, so fixed text
                ' is written to keep these report fields non-null.
                RowTemp.Item("TipoMov") = Trim("Tipo")
                RowTemp.Item("Proveedor") = Trim("")
                RowTemp.Item("Nombre") = Trim("")
                RowTemp.Item("Cheque") = Trim(RsMovimSelecc("Cheque"))
                RowTemp.Item("Ejercicio") = Trim(RsMovimSelecc("Ejercicio"))
                ' The numeric month from the query goes through NombreMes before storage, so
                ' Periodo here is not the plain month number the other generators store.
                RowTemp.Item("Periodo") = NombreMes(Trim(RsMovimSelecc("Periodo")))
                RowTemp.Item("SubTotal") = FormatNumber(RsMovimSelecc("SubTotal"), 2)
                RowTemp.Item("Importe") = FormatNumber(RsMovimSelecc("Importe"), 2)
                RowTemp.Item("IVA") = FormatNumber(RsMovimSelecc("IVA"), 2)
                DtCuentas.Rows.Add(RowTemp)
            Loop
            GeneraReporteIVADetCheque = True
        End If
        Cursor = Cursors.Default
        RsMovimSelecc.Close()
        RsMovimSelecc = Nothing
        Exit Function
Err_Llena:
        If RsMovimSelecc IsNot Nothing Then RsMovimSelecc.Close()
        RsMovimSelecc = Nothing
        Cursor = Cursors.Default
        GeneraReporteIVADetCheque = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( GeneraReporteIVADetCheque )")
    End Function

    ''' <summary>
    ''' Builds the summary query for GeneraReporteIVA. Amounts are summed per provider, movement
    ''' type, rate, company, name, RFC, year, month and status, and each group reports its movement
    ''' count as Fact.
    ''' </summary>
    Private Function SqlReporte() As String
        Dim Sql As String
        Sql = ""
        Sql = Sql & " "
        Sql = Sql & " Select M.Empresa, "
        Sql = Sql & " M.TipoMov,    "
        Sql = Sql & " M.Proveedor,  "
        Sql = Sql & " P.Nombre,     "
        Sql = Sql & " M.Tasa,       "
        Sql = Sql & " Year(M.FechaMov) AS Ejercicio,    "
        Sql = Sql & " Month(M.FechaMov) AS Periodo,     "
        Sql = Sql & " CoalEsce(Sum(M.Iva),0) As IVA,    "
        Sql = Sql & " P.Rfc,        "
        Sql = Sql & " CoalEsce(Sum(M.Subtotal),0) As SubTotal,  "
        Sql = Sql & " CoalEsce(Sum(M.Total),0) As Total,        "
        ' Count(*) is at least 1 for every group that exists, so Fact is the number of refund
        ' movements summed into that row.
        Sql = Sql & " CoalEsce(Count(*),0) AS Fact,             "
        Sql = Sql & " M.Estatus     "
        ' The comma join with the Where equality is an inner join, so a movement whose provider is
        ' absent from Proveedores does not appear.
        Sql = Sql & " From DevolucionesIva M, Proveedores P     "
        Sql = Sql & " Where M.Proveedor     = P.Proveedor       "
        ' Both date bounds are inclusive and are written into the text as yyyy/MM/dd literals
        ' taken from the pickers; only company, status and provider go through parameters.
        Sql = Sql & " And M.FechaMov >= '" & Format(dpFechaIni.Value, "yyyy/MM/dd") & "'   "
        Sql = Sql & " And M.FechaMov <= '" & Format(dpFechaFin.Value, "yyyy/MM/dd") & "'   "
        Sql = Sql & " And M.Empresa     = @Empresa       "
        If (Trim(CboEstatusConsulta.Text) <> "") And (Trim(CboEstatusConsulta.Text) <> "TODOS") And (Trim(CboEstatusConsulta.Text) <> "TODAS") Then
            Sql = Sql & " And M.Estatus = @Estatus"
        End If
        ' The provider filter needs at least one character that IsNumeric accepts. For example,
        ' "125" filters to provider 125, while "abc" or an empty box includes all providers.
        If (Len(txtProveedor.Text) >= 1) And (IsNumeric(txtProveedor.Text) = True) Then
            Sql = Sql & " And M.Proveedor=@Proveedor "
        End If
        ' Every non-aggregated column in the Select is listed here, as SQL Server requires;
        ' removing one makes the query fail.
        Sql = Sql & " Group By M.Proveedor, "
        Sql = Sql & " M.TipoMov,    "
        Sql = Sql & " M.Tasa,       "
        Sql = Sql & " M.Empresa,    "
        Sql = Sql & " P.Nombre,     "
        Sql = Sql & " P.Rfc,        "
        Sql = Sql & " YEAR(M.FechaMov), "
        Sql = Sql & " MONTH(M.FechaMov),"
        Sql = Sql & " M.Estatus "
        SqlReporte = Sql
    End Function

    ''' <summary>
    ''' Builds the per-cheque query without joining Proveedores. The optional provider filter still
    ''' works because Proveedor is a column of DevolucionesIva itself. Facturas counts the movements
    ''' per cheque and month.
    ''' </summary>
    Private Function SqlReporteDetalle2() As String
        Dim Sql As String
        Sql = ""
        Sql = Sql & " Select Empresa,   "
        Sql = Sql & " Year  (FechaMov) As Ejercicio,    "
        Sql = Sql & " Month (FechaMov) As Periodo,      "
        Sql = Sql & " CoalEsce(Sum(Subtotal),0) As Subtotal,    "
        Sql = Sql & " CoalEsce(Sum(Iva),0) As IVA,  "
        Sql = Sql & " CoalEsce(Sum(Total),0) As Importe,        "
        Sql = Sql & " Cheque, CoalEsce(Count(*),0) As Facturas  "
        Sql = Sql & " From DevolucionesIva M        "
        Sql = Sql & " Where M.FechaMov >= '" & Format(dpFechaIni.Value, "yyyy/MM/dd") & "' "
        Sql = Sql & " And M.FechaMov   <= '" & Format(dpFechaFin.Value, "yyyy/MM/dd") & "' "
        Sql = Sql & " And M.Empresa     = @Empresa       "
        If (Trim(CboEstatusConsulta.Text) <> "") And (Trim(CboEstatusConsulta.Text) <> "TODOS") And (Trim(CboEstatusConsulta.Text) <> "TODAS") Then
            Sql = Sql & " And M.Estatus = @Estatus"
        End If
        If (Len(txtProveedor.Text) >= 1) And (IsNumeric(txtProveedor.Text) = True) Then
            Sql = Sql & " And M.Proveedor=@Proveedor "
        End If
        ' Grouping by cheque and month means one cheque spanning two months yields two rows.
        Sql = Sql & " Group By Empresa, "
        Sql = Sql & " Cheque,           "
        Sql = Sql & " Year(FechaMov),   "
        Sql = Sql & " Month(FechaMov)   "
        SqlReporteDetalle2 = Sql
    End Function

    ''' <summary>
    ''' Builds the detailed query. The grouping runs down to invoice number and invoice date, so in
    ''' practice each row is one invoice under one cheque and month, with its subtotal, IVA and
    ''' total summed.
    ''' </summary>
    Private Function SqlReporteDet() As String
        Dim Sql As String
        Sql = ""
        Sql = Sql & " Select DI.Empresa, "
        Sql = Sql & " Year(DI.FechaMov) As Ejercicio, "
        Sql = Sql & " DI.TipoMov,       "
        Sql = Sql & " DI.Proveedor,     "
        Sql = Sql & " P.Nombre,         "
        Sql = Sql & " Month(DI.FechaMov) As Periodo, "
        Sql = Sql & " CoalEsce(Sum(DI.Subtotal),0) As Subtotal, "
        Sql = Sql & " CoalEsce(Sum(DI.Iva),0) As IVA,           "
        Sql = Sql & " CoalEsce(Sum(DI.Total),0) As Importe,"
        Sql = Sql & " DI.Cheque,    "
        Sql = Sql & " P.Rfc,        "
        Sql = Sql & " DI.Factura,   "
        Sql = Sql & " DI.FechaFact  "
        Sql = Sql & " From DevolucionesIva DI, Proveedores P    "
        Sql = Sql & " Where DI.Proveedor     = P.Proveedor       "
        Sql = Sql & " And DI.FechaMov >= '" & Format(dpFechaIni.Value, "yyyy/MM/dd") & "'   "
        Sql = Sql & " And Di.FechaMov <= '" & Format(dpFechaFin.Value, "yyyy/MM/dd") & "'   "
        Sql = Sql & " And DI.Empresa     = @Empresa       "
        If (Trim(CboEstatusConsulta.Text) <> "") And (Trim(CboEstatusConsulta.Text) <> "TODOS") And (Trim(CboEstatusConsulta.Text) <> "TODAS") Then
            Sql = Sql & " And DI.Estatus = @Estatus"
        End If
        If (Len(txtProveedor.Text) >= 1) And (IsNumeric(txtProveedor.Text) = True) Then
            Sql = Sql & " And DI.Proveedor=@Proveedor "
        End If
        ' The group list must mirror the non-aggregated Select columns, including Factura and
        ' FechaFact; these two set the per-invoice granularity.
        Sql = Sql & " Group By DI.Empresa,  "
        Sql = Sql & " DI.TipoMov,           "
        Sql = Sql & " DI.Cheque,            "
        Sql = Sql & " YEAR(DI.FechaMov),    "
        Sql = Sql & " MONTH(DI.FechaMov),   "
        Sql = Sql & " DI.Proveedor,         "
        Sql = Sql & " P.nombre,     "
        Sql = Sql & " P.Rfc,        "
        Sql = Sql & " DI.Factura,   "
        Sql = Sql & " DI.FechaFact  "
        SqlReporteDet = Sql
    End Function

    ''' <summary>
    ''' Provider summary report: fills DtCuentas through GeneraReporteIVA and renders
    ''' rptDevolucionesIVADetGer2.rpt, which expects the Tasa and Fact columns that generator
    ''' writes.
    ''' </summary>
    Private Sub btnReporteProv_Click(sender As Object, e As EventArgs) Handles btnReporteProv.Click
        If MsgBox("Deseas Generar El Reporte IVA de la Empresa: " & Trim(glb_Id_Empresa), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Generar Reporte de Devoluciones de IVA") = MsgBoxResult.No Then
            Exit Sub
        End If
        If Not GeneraReporteIVA() Then
            Exit Sub
        End If
        Dim FRep = New FrmReporte() 'La variable para el formulario reporte
        NombreReporteCrystal = "rptDevolucionesIVADetGer2.rpt"
        Reporte.Load(GlbRutaAccesoReportes & "\" & My.Application.Info.Title & "\" & NombreReporteCrystal)
        Reporte.DataDefinition.FormulaFields("Filtro").Text = "'Reporte de : " & Trim(Glb_Id_Empresa) _
            & " Del " & Format(dpFechaIni.Value, "dd/MM/yyy") _
            & " Al " & Format(dpFechaFin.Value, "dd/MM/yyyy") _
            & ", Estatus = " & Trim(CboEstatusConsulta.Text) & "'"
        Reporte.DataDefinition.FormulaFields("Empresa").Text = "'" & Replace(TraerNombreEmpresa(Glb_Id_Empresa), "'", "''") & "'"
        Reporte.SetDataSource(DtCuentas)
        FRep.Text = "Reporte De Devoluciones de IVA"
        FRep.Visor.ReportSource = Reporte
        FRep.WindowState = FormWindowState.Maximized
        FRep.Show()
    End Sub

    ''' <summary>
    ''' Two buttons share this handler, and both produce the same per-cheque summary through
    ''' GeneraReporteIVADetCheque.
    ''' </summary>
    Private Sub cmdReporteGarnozo_Click(sender As Object, e As EventArgs) Handles cmdReporteGarnozo.Click, cmdReporteSilvia.Click
        If MsgBox("Deseas Generar El Reporte IVA Resumido Por Cheque de : " & Trim(glb_Id_Empresa), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Generar Reporte de Devoluciones de IVA Resumido") = MsgBoxResult.No Then
            Exit Sub
        End If
        If Not GeneraReporteIVADetCheque() Then
            Exit Sub
        End If
        Dim FRep = New FrmReporte() 'La variable para el formulario reporte
        NombreReporteCrystal = "rptDevolucionesIVADetGarnozo.rpt"
        Reporte.Load(GlbRutaAccesoReportes & "\" & My.Application.Info.Title & "\" & NombreReporteCrystal)
        Reporte.DataDefinition.FormulaFields("Filtro").Text = "'Reporte de : " & Trim(Glb_Id_Empresa) _
            & " Del " & Format(dpFechaIni.Value, "dd/MM/yyy") _
            & " Al " & Format(dpFechaFin.Value, "dd/MM/yyyy") & ", Estatus = " & Trim(CboEstatusConsulta.Text) & "'"
        Reporte.DataDefinition.FormulaFields("Empresa").Text = "'" & Replace(TraerNombreEmpresa(Glb_Id_Empresa), "'", "''") & "'"
        Reporte.SetDataSource(DtCuentas)
        FRep.Text = "Reporte De Devoluciones de IVA Agrupado Por Cheque"
        FRep.Visor.ReportSource = Reporte
        FRep.WindowState = FormWindowState.Maximized
        FRep.Show()
    End Sub

    ''' <summary>
    ''' Shared confirm button for every mode in AccionDevoluciones. Provider and cheque checks run
    ''' first, even in consultation mode, so a blank or non-numeric box blocks every action.
    ''' </summary>
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If (IsNumeric(txtCodProveedor.Text) = False) Or (Len(txtCodProveedor.Text()) < 0) Then
            MsgBox("El Codigo de Proveedor es Obligatorio, Verifica ", MsgBoxStyle.Critical, "Falta Codigo Proveedor")
            Exit Sub
        End If
        ' ExisteProveedor returning zero or less means the provider code was not found.
        If (ExisteProveedor(Trim(txtCodProveedor.Text)) <= 0) Then
            MsgBox("El Proveedor Con El Numero : " & Trim(txtCodProveedor.Text) & " No Existe en la Base de Datos", MsgBoxStyle.Critical, "Proveedor No Existente")
            Exit Sub
        End If
        If (IsNumeric(txtCheque.Text) = False) Or (Len(txtCheque.Text()) < 0) Then
            MsgBox("El Numero de Cheque es Obligatorio, Verifica", MsgBoxStyle.Critical, "Falta Codigo de Cheque")
            Exit Sub
        End If
        ' Each branch resets the form, returns to the consultation tab and swaps the toolbar state
        ' only when its routine reports success. A failed call keeps the entered data on screen so
        ' it can be corrected.
        Select Case AccionDevoluciones
            Case Accion.Insertar
                If InsertaMovimiento() Then
                    MsgBox("El Movimiento De IVA Se Registro Correctamente", MsgBoxStyle.Information, "Movimiento Registrado")
                    Reset()
                    SStab.SelectedTab = TabConsulta
                    Me.ActivaAcciones()
                    Me.DesActivaOpciones()
                End If
            Case Accion.Modificar
                If ModificaMovimiento(Trim(txtMovimiento.Text)) Then
                    Reset()
                    SStab.SelectedTab = TabConsulta
                    Me.ActivaAcciones()
                    Me.DesActivaOpciones()
                End If
            Case Accion.Consultar
                Reset()
                SStab.SelectedTab = TabConsulta
                Me.ActivaAcciones()
                Me.DesActivaOpciones()
            Case Accion.Eliminar
                ' Deletion asks for confirmation; answering No leaves the form in delete mode.
                If MsgBox("Eliminar El Movimiento ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = MsgBoxResult.Yes Then
                    If EliminaMovimiento(Trim(txtMovimiento.Text)) Then
                        Reset()
                        SStab.SelectedTab = TabConsulta
                        Me.ActivaAcciones()
                        Me.DesActivaOpciones()
                    End If
                End If
            Case Accion.Cancelar
                If CancelaMovimiento(Trim(txtMovimiento.Text)) Then
                    MsgBox("El Movimiento Se Cancelo Correctamente", MsgBoxStyle.Information, "Movimiento Cancelado")
                    Reset()
                    SStab.SelectedTab = TabConsulta
                    Me.ActivaAcciones()
                    Me.DesActivaOpciones()
                End If
            ' The Desbloquear mode calls ActualizaMovimiento, after a confirmation prompt.
            Case Accion.Desbloquear
                If MsgBox("Actualizar El Movimiento ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = MsgBoxResult.Yes Then
                    If ActualizaMovimiento(Trim(txtMovimiento.Text)) Then
                        MsgBox("El Movimiento Se Actualizo Correctamente", MsgBoxStyle.Information, "Movimiento Actualizado")
                        Reset()
                        SStab.SelectedTab = TabConsulta
                        Me.ActivaAcciones()
                        Me.DesActivaOpciones()
                    End If
                End If
            ' The Bloquear mode calls DesActualizaMovimiento with no prompt.
            Case Accion.Bloquear
                If DesActualizaMovimiento(Trim(txtMovimiento.Text)) Then
                    MsgBox("El Movimiento Se Revirtio Correctamente", MsgBoxStyle.Information, "Movimiento Desactualizado")
                    Reset()
                    SStab.SelectedTab = TabConsulta
                    Me.ActivaAcciones()
                    Me.DesActivaOpciones()
                End If
        End Select
        ' These run whatever the branch outcome, so the title resets and the grid reloads even
        ' after a failed operation or a declined confirmation.
        Me.Text = My.Application.Info.ProductName
        Me.RellenaGrid()
    End Sub

    ''' <summary>
    ''' Leaves the current mode without saving. Insert, modify, delete and cancel modes show a
    ''' notice first; consultation resets silently; the Desbloquear and Bloquear modes only get the
    ''' title reset below.
    ''' </summary>
    Private Sub cmdCancela_Click(sender As Object, e As EventArgs) Handles cmdCancela.Click
        Select Case AccionDevoluciones
            Case Accion.Insertar, Accion.Modificar, Accion.Eliminar, Accion.Cancelar
                MsgBox("Accion Cancelada", MsgBoxStyle.Exclamation, "Cancelar")
                Reset()
                SStab.SelectedTab = TabConsulta
                Me.ActivaAcciones()
                Me.DesActivaOpciones()
                ' The exit button is re-enabled on leaving a mode.
                cmdSalir.Enabled = True
            Case Accion.Consultar
                Reset()
                SStab.SelectedTab = TabConsulta
                Me.ActivaAcciones()
                Me.DesActivaOpciones()
                cmdSalir.Enabled = True
        End Select
        Me.Text = My.Application.Info.ProductName
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

#Region "Mensajes Barra Herramientas"

    ''' <summary>
    ''' BtnCancelar is set while the pointer is over the exit or cancel button and cleared when it
    ''' leaves. Both Enter and Hover set it, so the flag is true from the moment the pointer
    ''' arrives.
    ''' </summary>
    Private Sub CmdSalir_MouseEnter(sender As Object, e As EventArgs) Handles cmdSalir.MouseEnter
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseHover(sender As Object, e As EventArgs) Handles cmdSalir.MouseHover
        BtnCancelar = True
    End Sub

    ''' <summary>
    ''' Clearing on leave keeps the flag true only while the pointer is over one of the two buttons.
    ''' </summary>
    Private Sub CmdSalir_MouseLeave(sender As Object, e As EventArgs) Handles cmdSalir.MouseLeave
        BtnCancelar = False
    End Sub

    Private Sub CmdCancelar_MouseEnter(sender As Object, e As EventArgs) Handles cmdCancela.MouseEnter
        BtnCancelar = True
    End Sub

    Private Sub CmdCancelar_MouseHover(sender As Object, e As EventArgs) Handles cmdCancela.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdCancelar_MouseLeave(sender As Object, e As EventArgs) Handles cmdCancela.MouseLeave
        BtnCancelar = False
    End Sub

#End Region

End Class
