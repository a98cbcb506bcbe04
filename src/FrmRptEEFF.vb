' Builds a multi-period financial statement from a report definition stored in the database, shows
' it in a grid and can export it to an Excel workbook. GenerarReporte works out the list of (year,
' month) periods counting back from the chosen month. If asked, it first reruns balance
' reprocessing for the years involved. It then loads the concept tree once with CargaEstructura
' and calls CalculaPeriodo for each period. CalculaPeriodo sums account balances per concept in
' SQL, rolls children into parents through ValorConcepto, and appends one value per period to each
' concept. Notes from CargaNotas become cell tooltips, and ExportarExcel reads back the grid and
' the Periodos list left by the last generation.
Imports System.Data.SqlClient
Imports System.Globalization

Public Class FrmRptEEFF

    ' modelo de resultado

    Private Class Concepto
        Public Id As String
        Public Nombre As String
        Public Operacion As String
        Public Ref As String
        Public Orden As Integer
        Public TF As String

        Public Hijos As New List(Of Concepto)
        Public ValorCuentas As Decimal          ' aportación propia (cuentas)
        Public Valor As Decimal                 ' valor total (propio + hijos ponderados)
        ''' <summary>
        ''' Memo flag, reset at the start of each period, so a concept is computed only once per
        ''' period even though the loop in CalculaPeriodo reaches it both directly and through its
        ''' parent.
        ''' </summary>
        Public Calculado As Boolean
        ''' <summary>
        ''' Grows by one entry per CalculaPeriodo call and is never cleared on the same object, so
        ''' index i matches Periodos(i) and the ColPer column of the same index.
        ''' </summary>
        Public Valores As New List(Of Decimal)
    End Class

    ''' <summary>
    ''' Keyed by the trimmed Id_ConceptoCtb; a repeated Id overwrites the earlier entry.
    ''' </summary>
    Private Conceptos As New Dictionary(Of String, Concepto)
    ''' <summary>
    ''' Key is "concept|year|month" and the value holds one bullet line per note.
    ''' </summary>
    Private Notas As New Dictionary(Of String, String)

    ''' <summary>
    ''' Entry 0 is empty so a month number 1..12 indexes directly; the abbreviations form the
    ''' monthly column suffixes of the balance table, for example s.debe_ene or s.saldo_dic.
    ''' </summary>
    Private ReadOnly MesCorto() As String = {"", "ene", "feb", "mar", "abr", "may", "jun", "jul",
                                             "ago", "sep", "oct", "nov", "dic"}

    Private mibackWorkIntro As New miBackWorker
    ''' <summary>
    ''' Key is the year and Value is the month, stored newest first.
    ''' </summary>
    Private Periodos As New List(Of KeyValuePair(Of Integer, Integer))

    Private Sub FrmRptEEFF_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        VOficina.btnMostrar(cmdGenerar)
        VOficina.btnMostrar(cmdExportar)
        Grid.DefaultCellStyle.Font = New Font("Calibri", 9, FontStyle.Regular)

        CboEjercicio.Items.Clear()
        ' Offers the current year and the three before it.
        For i = 0 To 3
            CboEjercicio.Items.Add(Year(Now) - i)
        Next

        CboEjercicio.SelectedIndex = 0

        CboMes.Items.Clear()
        For i = 1 To 12
            CboMes.Items.Add(i)
        Next

        ' Defaults to the previous month. In January that is December (index 11) of the year
        ' before (index 1).
        If Month(Now) = 1 Then
            CboMes.SelectedIndex = 11
            CboEjercicio.SelectedIndex = 1
        Else
            ' Index 0 holds month 1, so Month-2 selects the previous month; in May (5) this gives
            ' index 3, which is month 4.
            CboMes.SelectedIndex = Month(Now) - 2
        End If

        CboPeriodos.Items.Clear()
        For i = 1 To 6
            CboPeriodos.Items.Add(i)
        Next

        ' Index 4 holds the value 5, so five periods are shown by default.
        CboPeriodos.SelectedIndex = 4

        CargaReportes()
    End Sub

    Private Sub CargaReportes()
        ' Any failure only shows a message and leaves the report combo unbound.
        On Error GoTo e

        Dim Sql As String = " Select Id_ReporteContable, ReporteContable From eeff.ReportesCtb Where Estatus = 1 Order By Id_ReporteContable"

        Glb_cnnServer.Dispose()

        Dim cmd As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader

        Dim Dt As New DataTable

        Dt.Load(dr)
        dr.Close()

        ' DisplayMember and ValueMember are set before DataSource, so SelectedValue returns the
        ' report Id that GenerarReporte passes on.
        CboReporte.DisplayMember = "ReporteContable"
        CboReporte.ValueMember = "Id_ReporteContable"
        CboReporte.DataSource = Dt

        Exit Sub
e:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error al cargar reportes eeff")
    End Sub

    ' expresión SQL del valor según la referencia del concepto
    Private Function ExprValor(ByVal Mes As Integer) As String
        ' Returns a SQL CASE fragment that CalculaPeriodo embeds per account row. Each branch uses
        ' the aliases rc, s and c from that query.
        Dim SaldoDebe, SaldoHaber As String

        ' saldos del mes (o acumulado del ejercicio hasta el mes) según check
        If ChkAcumulado.Checked Then
            ' When accumulating, the monthly debit and credit columns are summed from January to
            ' Mes; for Mes=3 this gives "(s.debe_ene + s.debe_feb + s.debe_mar)".
            Dim Deb, Hab As String
            Deb = "" : Hab = ""
            For i = 1 To Mes
                Deb = Deb & IIf(i > 1, " + ", "") & "s.debe_" & MesCorto(i)
                Hab = Hab & IIf(i > 1, " + ", "") & "s.haber_" & MesCorto(i)
            Next
            SaldoDebe = "(" & Deb & ")"
            SaldoHaber = "(" & Hab & ")"
        Else
            SaldoDebe = "s.debe_" & MesCorto(Mes)
            SaldoHaber = "s.haber_" & MesCorto(Mes)
        End If

        ' The saldo columns hold month-end balances, so SALDO_* references ignore the accumulated
        ' option. The opening balance for January comes from s.saldo_ant and for later months from
        ' the previous month's column.
        Dim SaldoFin As String = "s.saldo_" & MesCorto(Mes)
        Dim SaldoAnt As String = IIf(Mes = 1, "s.saldo_ant", "s.saldo_" & MesCorto(Mes - 1)).ToString
        ' +1 for accounts whose naturaleza starts with D and -1 otherwise, so a movement keeps the
        ' account's natural sign. An A account with 0 debit and 100 credit gives (0 - 100) * -1 =
        ' 100.
        Dim SigNat As String = "(Case When c.naturaleza Like 'D%' Then 1 Else -1 End)"
        Dim Movto As String = "(" & SaldoDebe & " - " & SaldoHaber & ") * " & SigNat

        Dim R As String
        ' Chooses the figure by the row's Referencia; any unlisted reference contributes 0.
        R = "        Case rc.Referencia"
        R &= "  When 'MOVTO' Then " & Movto
        R &= "  When 'SALDO_DEUDOR' Then Case When c.naturaleza Like 'D%' Then " & SaldoFin & " Else 0 End"
        R &= "  When 'SALDO_ACREEDOR' Then Case When c.naturaleza Like 'A%' Then -" & SaldoFin & " Else 0 End"
        R &= "  When 'SALDO_NETO_ACR' Then -" & SaldoFin
        R &= "  When 'DEBE' Then " & SaldoDebe
        R &= "  When 'HABER' Then " & SaldoHaber
        R &= "  When 'SALDO_ANT' Then " & SaldoAnt & " * " & SigNat
        R &= "  When 'MOVTO_ACR' Then " & SaldoHaber & " - " & SaldoDebe
        ' Splits the signed movement into its positive and negative parts. A movement of -40 gives
        ' 0 for MOVTO_POS and 40 for MOVTO_NEG.
        R &= "  When 'MOVTO_POS' Then Case When " & Movto & " > 0 Then " & Movto & " Else 0 End"
        R &= "  When 'MOVTO_NEG' Then Case When " & Movto & " < 0 Then -(" & Movto & ") Else 0 End"
        R &= "  Else 0 End"
        ExprValor = R
    End Function

    ' la estructura (conceptos del reporte) - valores en cero
    Private Sub CargaEstructura(ByVal IdReporte As String)
        ' Cleared so concepts of a previously generated report do not remain.
        Conceptos.Clear()

        Dim Sql As String = " Select Id_ConceptoCtb, ConceptoCtb, Operacion, Coalesce(Ref,'') Ref, Orden, TF"
        Sql &= " From eeff.ReporteConceptosCtb"
        Sql &= " Where Id_EmpresaX = @Empresa"
        Sql &= " And Id_ReporteContable = @Reporte"
        Sql &= " Order By Orden"

        Glb_cnnServer.Dispose()
        Dim cmd As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        cmd.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))
        cmd.Parameters.AddWithValue("@Reporte", IdReporte)
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader

        While dr.Read
            Dim C As New Concepto
            C.Id = Trim(dr.Item("Id_ConceptoCtb"))
            C.Nombre = Trim(dr("ConceptoCtb"))
            C.Operacion = Trim(dr("Operacion"))
            C.Ref = Trim(dr("Ref"))
            ' Orden is converted implicitly from the column value, and report ordering relies on
            ' it.
            C.Orden = dr("Orden")
            C.TF = Trim(dr("TF"))
            Conceptos(C.Id) = C
        End While
        dr.Close()

        ' vinculación padre->hijo
        For Each C In Conceptos.Values
            ' Runs after every concept is loaded, so a parent may appear after its child in Orden.
            ' A Ref that matches no loaded Id leaves the concept unlinked, and its value stays its
            ' own.
            If C.Ref <> "" AndAlso Conceptos.ContainsKey(C.Ref) Then Conceptos(C.Ref).Hijos.Add(C)
        Next
    End Sub

    ' calcula los valores de TODOS los conceptos para un periodo (Ejercicio+Mes)
    Private Sub CalculaPeriodo(ByVal IdReporte As String, ByVal Ejercicio As Integer, ByVal Mes As Integer)

        ' reinicia calculos
        For Each C In Conceptos.Values
            ' Only the per-period fields are reset; Valores keeps accumulating across the periods
            ' of one generation.
            C.ValorCuentas = 0
            C.Valor = 0
            C.Calculado = False
        Next

        ' Adds each account row's figure when Operacion is 'S' and subtracts it otherwise. Rows of
        ' S 500 and R 200 under one concept give 300.
        Dim Sql As String = " Select rc.Id_ConceptoCtb, Sum( (Case rc.Operacion When 'S' Then 1 Else -1 End) * (" & ExprValor(Mes) & ") ) As Valor"
        Sql &= " From eeff.ReportesCtasCtb rc"
        Sql &= " Inner Join CtbSaldos s On s.id_empresa = rc.Id_Empresa And s.id_cuentactb = rc.Id_CuentaCtb"
        Sql &= "   And s.ejercicio = " & Ejercicio
        ' A branch of 'TODAS' takes balances from every branch; otherwise only the matching branch
        ' is used.
        Sql &= "   And (rc.Id_Sucurssal = 'TODAS' Or s.id_sucursal = rc.Id_Sucurssal)"
        Sql &= " Inner Join CuentasCtb c On c.id_empresa = s.id_empresa And c.id_cuentactb = s.id_cuentactb"
        Sql &= " Where rc.Id_Empresa = @Empresa"
        Sql &= " And rc.Id_ReporteCtb = @Reporte"
        Sql &= " Group By rc.Id_ConceptoCtb"

        Glb_cnnServer.Dispose()
        Dim cmd As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        cmd.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))
        cmd.Parameters.AddWithValue("@Reporte", IdReporte)
        cmd.CommandTimeout = 300
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
        Dim Id As String
        While dr.Read
            Id = Trim(dr.Item("Id_ConceptoCtb"))
            ' Concepts without account rows, or missing from the result, keep ValorCuentas at 0
            ' and get their value only from children.
            If Conceptos.ContainsKey(Id) Then Conceptos(Id).ValorCuentas = dr("Valor")
        End While
        dr.Close()

        ' valor total = propio + hijos * signo
        For Each C In Conceptos.Values.OrderBy(Function(x) x.Orden)
            ' Because of the Calculado memo, the Orden ordering only decides where each recursion
            ' starts, not the resulting totals.
            ValorConcepto(C, 0)
        Next

        ' valores de salida
        For Each C In Conceptos.Values
            ' Added for hidden concepts as well, so every concept's Valores stays aligned with
            ' Periodos.
            C.Valores.Add(C.Valor)
        Next
    End Sub

    ' notas (texto libre) del reporte, por (Concepto, Ejercicio, Mes)
    Private Sub CargaNotas(ByVal IdReporte As String)
        ' Any error leaves Notas empty, so the report still renders without tooltips.
        On Error GoTo SinTabla
        Notas.Clear()
        ' Distinct years joined with commas; periods from February 2024 back to October 2023 give
        ' "2024,2023". Months are matched later through the key.
        Dim Periodos As String = String.Join(",", Me.Periodos.Select(Function(p) p.Key).Distinct)

        Dim Sql As String = " Select Id_ConceptoCtb, Ejercicio, Mes, Nota From bal.NotasReporte"
        Sql &= " Where Id_Empresa = @Empresa"
        Sql &= " And Id_ReporteContable = @Reporte"
        Sql &= " And Ejercicio In (" & Periodos & ")"
        Glb_cnnServer.Dispose()
        Dim cmd As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        cmd.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))
        cmd.Parameters.AddWithValue("@Reporte", IdReporte)
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
        Dim K As String
        While dr.Read
            ' The key is built in the same concept|year|month order that GenerarReporte uses for
            ' its lookup.
            K = Trim(dr.Item("Id_ConceptoCtb")) & "|" & dr.Item("Ejercicio") & "|" & dr.Item("Mes")
            ' Several notes for the same key are joined on separate bullet lines.
            If Notas.ContainsKey(K) Then
                Notas(K) &= vbCrLf & "• " & Trim(dr("Nota"))
            Else
                Notas(K) = "• " & Trim(dr("Nota"))
            End If
        End While
        dr.Close()
        Exit Sub
SinTabla:
        Notas.Clear()
    End Sub

    ' recursivo: valor total del concepto = aportación propia + hijos*signo. Limita la profundidad a 50 niveles
    Private Function ValorConcepto(ByVal C As Concepto, ByVal Nivel As Integer) As Decimal
        ' Returns the memoized total when the concept was already reached earlier in this period.
        If C.Calculado Then Return C.Valor
        Dim Total As Decimal = C.ValorCuentas
        ' Past 50 levels the children are ignored and only the concept's own amount counts, which
        ' stops endless recursion when Ref links form a cycle.
        If Nivel < 50 Then
            For Each H In C.Hijos
                ' The child's own Operacion decides the sign. Own 0, child A 1000 (S) and child B
                ' 300 (R) give 700.
                Total += IIf(H.Operacion = "R", -1, 1) * ValorConcepto(H, Nivel + 1)
            Next
        End If
        C.Valor = Total
        C.Calculado = True
        Return Total
    End Function

    Private Sub GenerarReporte()
        On Error GoTo e

        ' Returns without work when no report is selected.
        If CboReporte.SelectedValue Is Nothing Then Exit Sub
        Dim IdReporte As String = CboReporte.SelectedValue.ToString

        Periodos.Clear()

        Dim NumPeriodos As Integer = CboPeriodos.Text
        Dim Ejercicio As Integer = CboEjercicio.Text
        Dim Mes As Integer = CboMes.Text

        ' Counts back month by month across year ends. February 2024 with five periods gives
        ' 2024/2, 2024/1, 2023/12, 2023/11 and 2023/10.
        For i = 0 To NumPeriodos - 1
            Periodos.Add(New KeyValuePair(Of Integer, Integer)(Ejercicio, Mes))
            Mes -= 1
            If Mes = 0 Then
                Mes = 12
                Ejercicio -= 1
            End If
        Next

        If ChkReprocesar.Checked Then
            ' Each distinct year is reprocessed once, newest first, for months 1 to 12.
            Dim ejercicios = Periodos.Select(Function(p) p.Key).Distinct.OrderByDescending(Function(x) x).ToList
            Dim Resultado As Integer = 1
            Glb_cnnServer.Dispose()
            MsgBox("Se comenzara reproceso de saldos para mostrar la informacion actualizada (" & String.Join(", ", ejercicios) & ")", MsgBoxStyle.Information, "Atencion")
            mibackWorkIntro.IniciarModal(2)
            For Each Ej In ejercicios
                ' A failed year sets Resultado to 0, but generation still continues with the
                ' balances as they stand.
                If Not SP_Reproceso_ra_SALDOSCTB(Glb_Id_Empresa, CStr(Ej), 1, 12) Then Resultado = 0
            Next
            mibackWorkIntro.CancelarModal()

            If Resultado <> 1 Then MsgBox("No se pudo reprocesar (al menos un ejercicio); se mostrara la informacion como este en saldos", MsgBoxStyle.Exclamation, "Regenera Saldos Contables")
        End If

        Me.Cursor = Cursors.WaitCursor

        ' carga estructura fija
        CargaEstructura(IdReporte)

        ' calcula cada periodo
        For Each P In Periodos
            ' Periods are processed in list order, which keeps Valores(i) paired with Periodos(i).
            CalculaPeriodo(IdReporte, P.Key, P.Value)
        Next

        ' notas del reporte (Id_Empresa, Id_ReporteContable, Id_ConceptoCtb, Ejercicio, Mes)
        CargaNotas(IdReporte)

        ' quita las columnas de periodos anteriores
        For i = Grid.Columns.Count - 1 To 0 Step -1
            ' Walks backwards so removing a column does not shift the indexes still to be visited.
            ' Only the ColPer columns are rebuilt; the fixed columns stay.
            If Grid.Columns(i).Name.StartsWith("ColPer") Then Grid.Columns.RemoveAt(i)
        Next

        Dim ColP As DataGridViewTextBoxColumn
        For i = 0 To Periodos.Count - 1
            ColP = New DataGridViewTextBoxColumn
            ' The names ColPer0, ColPer1 and so on match the Valores index; cell styling and the
            ' Excel export look columns up by these names.
            ColP.Name = "ColPer" & CStr(i)
            ColP.HeaderText = UCase(NombreMes(Periodos(i).Value)) & " " & Periodos(i).Key
            ColP.Width = 120
            ColP.ReadOnly = True
            ColP.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Grid.Columns.Add(ColP)
        Next

        ' llena grid
        Grid.Rows.Clear()

        For Each C In Conceptos.Values.OrderBy(Function(x) x.Orden).ToList
            ' TF "X" concepts still feed their parents' totals but get no row.
            If C.TF = "X" Then GoTo siguiente
            ' omitir ceros
            If ChkOmitirCeros.Checked AndAlso C.Valores.All(Function(v) Math.Round(v, 2) = 0) Then GoTo siguiente
            ' The first three values fill the fixed concept, order and TF columns in that order,
            ' followed by one formatted value per period.
            Dim FilaVals As New List(Of Object) From {C.Nombre, C.Orden, C.TF}
            For Each Val As Decimal In C.Valores
                FilaVals.Add(FormatNumber(Val, 2))
            Next
            Grid.Rows.Add(FilaVals.ToArray())

            ' formato a filas totales
            Dim Row As DataGridViewRow = Grid.Rows(Grid.Rows.Count - 1)
            If C.TF Like "T*" Then
                Row.DefaultCellStyle.Font = New Font("Calibri", 9, FontStyle.Bold)
                Row.DefaultCellStyle.BackColor = Color.LightCyan
            End If
            ' valores negativos en rojo y notas por periodo
            For P = 0 To C.Valores.Count - 1
                If C.Valores(P) < 0 Then Row.Cells("ColPer" & CStr(P)).Style.ForeColor = Color.Firebrick
                Dim Txt As String = ""
                ' The lookup uses the same concept|year|month key built in CargaNotas.
                If Notas.TryGetValue(C.Id & "|" & Periodos(P).Key & "|" & Periodos(P).Value, Txt) Then
                    Row.Cells("ColPer" & CStr(P)).ToolTipText = Txt
                    Row.Cells("ColPer" & CStr(P)).Style.BackColor = Color.LemonChiffon
                End If
            Next
siguiente:
        Next

        ' The caption uses the combo selections, which correspond to the newest period.
        Me.Text = " " & CboReporte.Text & " - " & Trim(Glb_Id_Empresa) & " - " & NombreMes(CboMes.Text) & " " & CboEjercicio.Text & IIf(ChkAcumulado.Checked, " (ACUMULADO)", "").ToString
        Me.Cursor = Cursors.Default
        Exit Sub
e:
        Me.Cursor = Cursors.Default
        ' Also closes the modal, in case the error came during reprocessing.
        mibackWorkIntro.CancelarModal()
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error al generar estado financiero")
    End Sub

    Private Sub cmdGenerar_Click(sender As System.Object, e As System.EventArgs) Handles cmdGenerar.Click
        GenerarReporte()
    End Sub

    Private Sub cmdExportar_Click(sender As Object, e As EventArgs) Handles cmdExportar.Click
        ExportarExcel()
    End Sub

    Private Sub ExportarExcel()
        ' Periodos is empty until a report has been generated, so this also blocks export before
        ' the first run.
        If Grid.Rows.Count = 0 Or Periodos.Count = 0 Then
            MsgBox("No hay datos para exportar. Primero genera el reporte.", MsgBoxStyle.Exclamation, "Exportar Excel")
            Exit Sub
        End If

        Dim TotPeriodos As Integer = Periodos.Count
        ' One concept column plus one column per period; the title merges and the header use this
        ' width.
        Dim TotCols As Integer = 1 + TotPeriodos
        Dim Dialogo As New SaveFileDialog With {.Filter = "Excel (*.xlsx)|*.xlsx", .FileName = "EEFF_" & Trim(Glb_Id_Empresa) & "_" & CboReporte.SelectedValue.ToString & "_" & CboEjercicio.Text & "_" & CboMes.Text & IIf(ChkAcumulado.Checked, "_ACUM", "").ToString & ".xlsx"}
        If Not Dialogo.ShowDialog() = DialogResult.OK Then Exit Sub
        ' Groups the workbook palette in one anonymous object.
        Dim Colores = New With {.ColorTitulo = Color.FromArgb(45, 52, 54),
                                .ColorSub = Color.FromArgb(99, 110, 114),
                                .ColorEncFondo = Color.FromArgb(9, 132, 227),
                                .ColorEncTexto = Color.White,
                                .ColorGrupoFondo = Color.FromArgb(214, 224, 237),
                                .ColorTotalFondo = Color.FromArgb(234, 239, 245)}

        Me.Cursor = Cursors.WaitCursor
        Try
            ' EPPlus needs a license context before a package is created.
            ' OfficeOpenXml.ExcelPackage.LicenseContext = OfficeOpenXml.LicenseContext.Commercial (EPPlus 5+ only; 4.5.3.3 needs no licence declaration)

            Using PaqueteExcel As New OfficeOpenXml.ExcelPackage()
                Dim hoja As OfficeOpenXml.ExcelWorksheet = PaqueteExcel.Workbook.Worksheets.Add("EEFF")
                hoja.View.ShowGridLines = False
                ' titulos
                hoja.Row(1).Height = 36
                ' The title is merged across every exported column so it stays centered over the
                ' table.
                hoja.Cells(1, 1, 1, TotCols).Merge = True
                hoja.Cells(1, 1).Value = GLb_NombreEmpresa
                hoja.Cells(1, 1).Style.Font.Size = 14
                hoja.Cells(1, 1).Style.Font.Bold = True
                hoja.Cells(1, 1).Style.Font.Color.SetColor(Colores.ColorTitulo)
                hoja.Cells(1, 1).Style.Fill.PatternType = OfficeOpenXml.Style.ExcelFillStyle.Solid
                hoja.Cells(1, 1).Style.Fill.BackgroundColor.SetColor(Colores.ColorGrupoFondo)
                hoja.Cells(1, 1).Style.HorizontalAlignment = OfficeOpenXml.Style.ExcelHorizontalAlignment.Center
                hoja.Cells(1, 1).Style.VerticalAlignment = OfficeOpenXml.Style.ExcelVerticalAlignment.Center

                hoja.Cells(2, 1, 2, TotCols).Merge = True
                hoja.Cells(2, 1).Value = CboReporte.Text & IIf(ChkAcumulado.Checked, " (ACUMULADO ANUAL)", "").ToString
                hoja.Cells(2, 1).Style.Font.Size = 11
                hoja.Cells(2, 1).Style.Font.Bold = True
                hoja.Cells(2, 1).Style.Font.Color.SetColor(Colores.ColorSub)
                hoja.Cells(2, 1).Style.HorizontalAlignment = OfficeOpenXml.Style.ExcelHorizontalAlignment.Center

                ' encabezado columnas
                Dim FilaEnc As Integer = 4
                hoja.Cells(FilaEnc, 1).Value = "CONCEPTO"
                For i = 0 To TotPeriodos - 1
                    hoja.Cells(FilaEnc, 2 + i).Value = UCase(NombreMes(Periodos(i).Value)) & " " & Periodos(i).Key
                Next
                hoja.Cells(FilaEnc, 1, FilaEnc, TotCols).Style.Font.Bold = True
                hoja.Cells(FilaEnc, 1, FilaEnc, TotCols).Style.Font.Color.SetColor(Colores.ColorEncTexto)
                hoja.Cells(FilaEnc, 1, FilaEnc, TotCols).Style.Fill.PatternType = OfficeOpenXml.Style.ExcelFillStyle.Solid
                hoja.Cells(FilaEnc, 1, FilaEnc, TotCols).Style.Fill.BackgroundColor.SetColor(Colores.ColorEncFondo)
                hoja.Cells(FilaEnc, 1, FilaEnc, TotCols).Style.HorizontalAlignment = OfficeOpenXml.Style.ExcelHorizontalAlignment.Center

                ' cuerpo del reporte
                Dim FilaX As Integer = FilaEnc + 1
                For Each Part As DataGridViewRow In Grid.Rows
                    ' Skips the grid's placeholder row when one is present.
                    If Part.IsNewRow Then Continue For
                    hoja.Cells(FilaX, 1).Value = Part.Cells("ColConcepto").Value
                    For i = 0 To TotPeriodos - 1
                        Dim Val As Decimal = 0
                        ' Parses the grid's formatted text back into a number, accepting thousands
                        ' separators under the current culture, which is the same culture
                        ' FormatNumber used. Text that fails to parse is written as 0.
                        Decimal.TryParse(Part.Cells("ColPer" & CStr(i)).Value.ToString, NumberStyles.Any, Nothing, Val)
                        hoja.Cells(FilaX, 2 + i).Value = Val
                        hoja.Cells(FilaX, 2 + i).Style.Numberformat.Format = "#,##0.00;[Red]-#,##0.00"
                    Next
                    hoja.Cells(FilaX, 1, FilaX, TotCols).Style.Font.Size = 9.5
                    hoja.Cells(FilaX, 1, FilaX, TotCols).Style.Font.Name = "Calibri"

                    ' The total-row check reads the TF value from the grid, mirroring the grid's
                    ' bold styling of rows whose TF starts with "T".
                    If Part.Cells("ColTF").Value IsNot Nothing AndAlso Part.Cells("ColTF").Value.ToString Like "T*" Then
                        hoja.Cells(FilaX, 1, FilaX, TotCols).Style.Font.Bold = True
                        hoja.Cells(FilaX, 1, FilaX, TotCols).Style.Fill.PatternType = OfficeOpenXml.Style.ExcelFillStyle.Solid
                        hoja.Cells(FilaX, 1, FilaX, TotCols).Style.Fill.BackgroundColor.SetColor(Colores.ColorTotalFondo)
                        hoja.Cells(FilaX, 1, FilaX, TotCols).Style.Border.Top.Style = OfficeOpenXml.Style.ExcelBorderStyle.Thin
                    End If
                    FilaX += 1
                Next

                ' anchos
                hoja.Column(1).Width = 62
                For i = 0 To TotPeriodos - 1 : hoja.Column(2 + i).Width = 17 : Next

                ' congelar panel
                hoja.View.FreezePanes(FilaEnc + 1, 2)

                ' Saves to the path chosen in the dialog, replacing any file already there.
                PaqueteExcel.SaveAs(New IO.FileInfo(Dialogo.FileName))
            End Using

            Me.Cursor = Cursors.Default
            MsgBox("Archivo exportado correctamente:" & vbCrLf & Dialogo.FileName, MsgBoxStyle.Information, "Exportar Excel")
        Catch ex As Exception
            ' Any failure while building or saving the workbook resets the cursor and shows the
            ' exception message.
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error al exportar Excel")
        End Try
    End Sub
End Class
