' Builds a report of every ledger line belonging to journal entries (polizas) that touch an
' account starting with 6101 in a chosen year and month range. It shows the lines in a grid with a
' 6101 total, and exports them to an xlsx workbook with one sheet per month plus per-provider and
' per-category summaries. Both paths run the same steps in order: CargarCuentaNombres fills the
' account-name dictionary, ObtenerPolizas6101 finds the entry ids, ObtenerContraparte maps each id
' to a counterpart name, and ObtenerDetalle pulls all lines of those entries. ObtenerDetalle reads
' the dictionary through GetNivel2Nombre, so the dictionary must be loaded first. Every query runs
' on the shared connection Conexiones.Glb_cnnServer, filtered by the company id in
' NetVariables.Glb_Id_Empresa.
Imports System.Data.SqlClient
Imports OfficeOpenXml
Imports OfficeOpenXml.Style

Public Class frmReporteGtosFinancieros
    ''' <summary>
    ''' Shared delegate for the loading box; a new Thread is built from it on each consult or
    ''' export, because a finished or aborted thread cannot be started again.
    ''' </summary>
    Dim procesoLoading As New System.Threading.ThreadStart(AddressOf Conexiones.MostrarBoxLoading)
    Dim hiloLoading As System.Threading.Thread
    ''' <summary>
    ''' Holds the table from the last consult only; the export does not read it and queries the data
    ''' again.
    ''' </summary>
    Dim dtDetalle As New DataTable
    ''' <summary>
    ''' Index 0 is empty so a month number 1-12 indexes directly, e.g. NombreMes(3) = "MAR".
    ''' </summary>
    Dim NombreMes() As String = {"", "ENE", "FEB", "MAR", "ABR", "MAY", "JUN", "JUL", "AGO", "SEP", "OCT", "NOV", "DIC"}

    ' Diccionario codigo de cuenta -> nombre
    Private cuentaNombres As New Dictionary(Of String, String)

#Region "FORM"
    ''' <summary>
    ''' Fills the year combo and preselects the current month in both month combos; the month text
    ''' is later read with CInt, so the combos hold month numbers and, listed from 1, index Month-1
    ''' selects the current month (July gives index 6).
    ''' </summary>
    Private Sub frmReporteGtosFinancieros_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim i As Integer
        ' Ten entries, from the current year down to nine years earlier.
        For i = 0 To 9
            CboEjercicio.Items.Add(Year(Date.Today) - i)
        Next i
        CboEjercicio.Text = Year(Date.Today).ToString
        CboMesInicio.SelectedIndex = Month(Date.Today) - 1
        CboMesFin.SelectedIndex = Month(Date.Today) - 1
        VOficina.btnMostrar(cmdConsultar)
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

#End Region

#Region "CARGAR DICCIONARIO DE CUENTAS NIVEL 2"
    ''' <summary>
    ''' Reloads the whole chart of accounts for the current company on every call, so names reflect
    ''' the database at query time; GetNivel2Nombre depends on this having run.
    ''' </summary>
    Private Sub CargarCuentaNombres()
        cuentaNombres.Clear()
        ' Cargar todos los nombres de cuentas con sus pares codigo-nombre
        Dim sql As String = "SELECT id_cuentactb, nombre FROM CuentasCtb " & _
                            "WHERE id_empresa = @emp"
        Dim cmd As New System.Data.SqlClient.SqlCommand(sql, Conexiones.Glb_cnnServer)
        cmd.CommandTimeout = 120
        cmd.Parameters.AddWithValue("@emp", Trim(NetVariables.Glb_Id_Empresa))
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        If dr.HasRows Then
            While dr.Read()
                ' Codes are trimmed so they match the keys GetNivel2Nombre builds by joining
                ' trimmed split parts with dots.
                Dim cod As String = Trim(dr("id_cuentactb").ToString())
                Dim nom As String = Trim(dr("nombre").ToString())
                ' Dictionary.Add throws on a repeated key, so if a code appears twice the first
                ' name read is kept.
                If Not cuentaNombres.ContainsKey(cod) Then
                    cuentaNombres.Add(cod, nom)
                End If
            End While
        End If
        dr.Close()
        dr = Nothing
    End Sub

    ' Dado un codigo de cuenta, buscar el nombre de su cuenta de nivel 2 (ej: 6101.02.001 -> 6101.02)
    Private Function GetNivel2Nombre(cuenta As String) As String
        ' A code with no dot gives one part and falls through to "". For a two-part code such as
        ' "6101.02" the level-2 lookup is the code itself, and the level-3 branch is skipped.
        Dim partes() As String = cuenta.Split(".")
        ' Nivel 2: primeras 2 partes (ej: 6101.02.001 -> "6101.02")
        If partes.Length >= 2 Then
            Dim cod2 As String = partes(0) & "." & partes(1)
            If cuentaNombres.ContainsKey(cod2) Then
                Return cuentaNombres(cod2)
            End If
        End If
        ' Fallback: intentar nivel 3 (primeras 3 partes) si no se encontro a nivel 2
        If partes.Length >= 3 Then
            Dim cod3 As String = partes(0) & "." & partes(1) & "." & partes(2)
            If cuentaNombres.ContainsKey(cod3) Then
                Return cuentaNombres(cod3)
            End If
        End If
        ' An empty result leaves the TipoGasto column blank for that line.
        Return ""
    End Function
#End Region

#Region "CLASIFICAR CUENTA"
    ''' <summary>
    ''' Maps an account code to a category by prefix; used only by the export. A 6101 code outside
    ''' .01-.05, e.g. "6101.09.001", returns "OTRO", so it is left out of the category table while
    ''' still counted wherever the code tests StartsWith("6101") directly.
    ''' </summary>
    Private Function Classify(ByVal cuenta As String) As String
        If cuenta.StartsWith("6101.01") Then Return "COMISIONES"
        If cuenta.StartsWith("6101.02") Then Return "INTERESES"
        If cuenta.StartsWith("6101.03") Then Return "MORATORIOS"
        If cuenta.StartsWith("6101.04") Then Return "PERDIDA CAMBIARIA"
        If cuenta.StartsWith("6101.05") Then Return "AVALUOS Y OTROS"
        If cuenta.StartsWith("2101") Then Return "PROVEEDOR"
        If cuenta.StartsWith("1111") Then Return "IVA"
        If cuenta.StartsWith("2105") Then Return "RETENCION"
        Return "OTRO"
    End Function
#End Region

#Region "OBTENER CONTRAPARTE POR POLIZA (BATCH)"
    ' Paso 1: Encontrar polizas que tienen movimientos 6101 en el rango de periodos
    Private Function ObtenerPolizas6101(ByVal ejercicio As Integer, ByVal mesIni As Integer, ByVal mesFin As Integer) As List(Of String)
        ' Returns the distinct ids of entries having at least one 6101 line in the period range;
        ' the other two data methods only look at these ids.
        Dim lista As New List(Of String)
        Dim sql As String
        Dim emp As String = Trim(NetVariables.Glb_Id_Empresa)
        ' Periods are a four-digit year followed by the month padded to two digits (month 3 gives
        ' "03"). Because both bounds have the same fixed width, string comparison in SQL follows
        ' calendar order; if mesIni is greater than mesFin, pIni exceeds pFin and no entry
        ' matches.
        Dim pIni As String = ejercicio.ToString() & mesIni.ToString("00")
        Dim pFin As String = ejercicio.ToString() & mesFin.ToString("00")

        ' DISTINCT returns each entry once even when it has several 6101 lines.
        sql = "SELECT DISTINCT Poliza FROM PolizasDet " & _
              "WHERE Id_Empresa = @emp AND periodo >= @pIni AND periodo <= @pFin " & _
              "AND id_cuentactb LIKE '6101%'"

        Dim cmd As New System.Data.SqlClient.SqlCommand(sql, Conexiones.Glb_cnnServer)
        cmd.CommandTimeout = 60
        cmd.Parameters.AddWithValue("@emp", emp)
        cmd.Parameters.AddWithValue("@pIni", pIni)
        cmd.Parameters.AddWithValue("@pFin", pFin)
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        While dr.Read()
            ' Trimmed ids become both dictionary keys in ObtenerContraparte and IN-list parameter
            ' values in the later queries, so they must be trimmed the same way as the ids read
            ' there.
            lista.Add(Trim(dr("Poliza").ToString()))
        End While
        dr.Close()
        Return lista
    End Function

    ' Paso 2: Batch query para contraparte (NOMBRE completo del proveedor, no abreviado)
    ' Prioridad Nivel 0: CuentasCtb.nombre (nombre real)
    ' Fallback: PolizasDet.NomCuenta
    ' Fallback 2: Polizas.Concepto (descripcion completa de la poliza)
    Private Function ObtenerContraparte(ByVal ejercicio As Integer, ByVal mesIni As Integer, ByVal mesFin As Integer, _
                                         ByVal polizas6101 As List(Of String)) As Dictionary(Of String, String)
        ' Key is the trimmed entry id, value the counterpart name; entries with no name found in
        ' either step are simply absent.
        Dim contraparte As New Dictionary(Of String, String)
        ' Returning early also prevents building an empty "IN ()" list, which SQL Server rejects.
        If polizas6101.Count = 0 Then Return contraparte

        Dim emp As String = Trim(NetVariables.Glb_Id_Empresa)
        Dim pIni As String = ejercicio.ToString() & mesIni.ToString("00")
        Dim pFin As String = ejercicio.ToString() & mesFin.ToString("00")

        ' Paso A: Proveedor desde CuentasCtb.nombre (JOIN, nombre real sin truncar)
        Dim sql As String
        Dim cmd As New System.Data.SqlClient.SqlCommand()
        cmd.Connection = Conexiones.Glb_cnnServer
        cmd.CommandTimeout = 120

        ' The IN-list parameters must be added to the same command that runs the text, so
        ' BuildInClause receives cmd and returns only the placeholder names.
        Dim polIn As String = BuildInClause(cmd, polizas6101, "pol")
        cmd.Parameters.AddWithValue("@emp", emp)
        cmd.Parameters.AddWithValue("@pIni", pIni)
        cmd.Parameters.AddWithValue("@pFin", pFin)

        ' Takes the lines of each entry that are not 6101, 1111 or 2105, preferring the chart name
        ' over the line's own NomCuenta. There is no ORDER BY, so when an entry has several such
        ' lines, the one kept below is whichever the server returns first.
        sql = "SELECT PD.Poliza, COALESCE(C.nombre, PD.NomCuenta) as Nom " & _
              "FROM PolizasDet PD " & _
              "LEFT JOIN CuentasCtb C ON C.id_cuentactb = PD.id_cuentactb AND C.id_empresa = @emp " & _
              "WHERE PD.id_empresa = @emp AND PD.periodo >= @pIni AND PD.periodo <= @pFin " & _
              "AND PD.id_cuentactb NOT LIKE '6101%' " & _
              "AND PD.id_cuentactb NOT LIKE '1111%' " & _
              "AND PD.id_cuentactb NOT LIKE '2105%' " & _
              "AND PD.Poliza IN (" & polIn & ")"
        cmd.CommandText = sql

        Dim dr As SqlDataReader = cmd.ExecuteReader()
        While dr.Read()
            Dim polizaTrimed As String = Trim(dr("Poliza").ToString())
            Dim nomTrimed As String = Trim(dr("Nom").ToString())
            ' Blank names are skipped so the entry can still be resolved by another line or by the
            ' Concepto step.
            If nomTrimed.Length > 0 AndAlso Not contraparte.ContainsKey(polizaTrimed) Then
                contraparte.Add(polizaTrimed, nomTrimed)
            End If
        End While
        dr.Close()

        ' Paso B: Fallback para polizas sin proveedor identificado -> usar Polizas.Concepto
        Dim cmd2 As New System.Data.SqlClient.SqlCommand()
        ' A second command is used so its @pol parameters do not collide with those already on
        ' cmd.
        cmd2.Connection = Conexiones.Glb_cnnServer
        cmd2.CommandTimeout = 120

        ' Solo las polizas aun sin proveedor entran en la lista IN del fallback
        Dim pendientes As New List(Of String)
        ' Only ids still without a name go into the IN list of the Concepto step.
        For Each p As String In polizas6101
            If Not contraparte.ContainsKey(p) Then pendientes.Add(p)
        Next
        ' When step A named every entry, the Concepto query is not run.
        If pendientes.Count = 0 Then Return contraparte

        Dim polIn2 As String = BuildInClause(cmd2, pendientes, "pol")
        cmd2.Parameters.AddWithValue("@emp", emp)
        cmd2.Parameters.AddWithValue("@pIni", pIni)
        cmd2.Parameters.AddWithValue("@pFin", pFin)

        ' Polizas que ya tienen proveedor (se excluyen del fallback)
        Dim sinProveedor As New List(Of String)
        ' Despite its name, this list holds every entry that step A did name.
        For Each k As String In contraparte.Keys
            sinProveedor.Add(k)
        Next

        ' Excluir del query las polizas que ya tienen proveedor
        Dim notIn As String = ""
        If sinProveedor.Count > 0 Then
            Dim polKeyNotIn As New List(Of String)
            For k As Integer = 0 To sinProveedor.Count - 1
                ' The @nk prefix keeps these names distinct from the @pol names on the same
                ' command, e.g. @pol0 and @nk0 can coexist.
                Dim pk As String = "@nk" & k.ToString()
                polKeyNotIn.Add(pk)
                cmd2.Parameters.AddWithValue(pk, sinProveedor(k))
            Next
            notIn = " AND P.Poliza NOT IN (" & String.Join(",", polKeyNotIn) & ")"
        End If

        ' Reads the entry header's Concepto for the same company and period range.
        Dim sql2 As String = "SELECT P.Poliza, P.Concepto " & _
              "FROM Polizas P " & _
              "WHERE P.Id_Empresa = @emp AND P.periodo >= @pIni AND P.periodo <= @pFin " & _
              "AND P.Poliza IN (" & polIn2 & ")" & notIn
        cmd2.CommandText = sql2

        Dim dr2 As SqlDataReader = cmd2.ExecuteReader()
        While dr2.Read()
            Dim pol As String = Trim(dr2("Poliza").ToString())
            Dim concepto As String = Trim(dr2("Concepto").ToString())
            ' An entry whose Concepto is also blank stays unmapped, and its lines show an empty
            ' Proveedor.
            If concepto.Length > 0 AndAlso Not contraparte.ContainsKey(pol) Then
                contraparte.Add(pol, concepto)
            End If
        End While
        dr2.Close()

        Return contraparte
    End Function

    ' Helper: construir IN clause para SqlCommand
    Private Function BuildInClause(ByVal cmd As SqlCommand, ByVal polizas As List(Of String), ByVal prefix As String) As String
        ' Adds one parameter per value and returns the placeholder list; for three ids it adds
        ' @pol0, @pol1 and @pol2 and returns "@pol0,@pol1,@pol2". The values never enter the SQL
        ' text. An empty list returns "", which is why callers check Count first.
        Dim paramList As New List(Of String)
        For i As Integer = 0 To polizas.Count - 1
            Dim pName As String = "@" & prefix & i.ToString()
            paramList.Add(pName)
            cmd.Parameters.AddWithValue(pName, polizas(i))
        Next
        Return String.Join(",", paramList)
    End Function
#End Region

#Region "OBTENER DETALLE"
    ''' <summary>
    ''' Returns one row per ledger line of the given entries, including their non-6101 lines; the
    ''' column order below must match the argument order of dt.Rows.Add in the read loop.
    ''' </summary>
    Private Function ObtenerDetalle(ByVal ejercicio As Integer, ByVal mesIni As Integer, ByVal mesFin As Integer, _
                                     ByVal contraparte As Dictionary(Of String, String), _
                                     ByVal polizas6101 As List(Of String)) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Sucursal", GetType(String))
        dt.Columns.Add("Fecha", GetType(DateTime))
        dt.Columns.Add("Poliza", GetType(String))
        dt.Columns.Add("Cuenta", GetType(String))
        dt.Columns.Add("TipoGasto", GetType(String))
        dt.Columns.Add("Nombre", GetType(String))
        dt.Columns.Add("Proveedor", GetType(String))
        dt.Columns.Add("Debe", GetType(Decimal))
        dt.Columns.Add("Haber", GetType(Decimal))
        dt.Columns.Add("Concepto", GetType(String))
        dt.Columns.Add("Referencia", GetType(String))
        dt.Columns.Add("Mes", GetType(Integer))
        ' Keeps the internal entry id, which is the key of the contraparte map; the Poliza column
        ' instead holds the displayed Serie-Numero.
        dt.Columns.Add("PolizaId", GetType(String))

        ' The empty table still carries the full schema, so the grid loop and dt.Select("Mes =
        ' ...") in the export work without special cases.
        If polizas6101.Count = 0 Then Return dt

        Dim sql As String
        Dim cmd As New System.Data.SqlClient.SqlCommand()
        cmd.Connection = Conexiones.Glb_cnnServer
        cmd.CommandTimeout = 120

        Dim emp As String = Trim(NetVariables.Glb_Id_Empresa)
        Dim pIni As String = ejercicio.ToString() & mesIni.ToString("00")
        Dim pFin As String = ejercicio.ToString() & mesFin.ToString("00")
        Dim polIn As String = BuildInClause(cmd, polizas6101, "pol")
        cmd.Parameters.AddWithValue("@emp", emp)
        cmd.Parameters.AddWithValue("@pIni", pIni)
        cmd.Parameters.AddWithValue("@pFin", pFin)

        ' Query: traer todos los renglones de las polizas encontradas
        ' Join Polizas para fecha correcta, LEFT JOIN CuentasCtb para nombre completo
        sql = "SELECT PD.Id_Sucursal, P.Fecha, P.Serie + '-' + CAST(P.Numero as varchar) as PolizaDisplay, " & _
              "PD.id_cuentactb, COALESCE(C.nombre, PD.NomCuenta) as NombreCta, " & _
              "PD.Debe, PD.Haber, PD.Concepto, PD.Referencia, " & _
              "CONVERT(INT, SUBSTRING(PD.periodo, 5, 2)) as Mes, " & _
              "P.Poliza " & _
              "FROM PolizasDet PD " & _
              "JOIN Polizas P ON PD.Poliza = P.Poliza AND P.Id_Empresa = @emp " & _
              "LEFT JOIN CuentasCtb C ON C.id_cuentactb = PD.id_cuentactb AND C.id_empresa = @emp " & _
              "WHERE PD.Id_Empresa = @emp AND PD.periodo >= @pIni AND PD.periodo <= @pFin " & _
              "AND PD.Poliza IN (" & polIn & ") " & _
              "ORDER BY P.Fecha, P.Serie, P.Numero, PD.Renglon"
        ' Joins Polizas for the entry date and the Serie-Numero label. Mes is characters 5-6 of
        ' periodo, so a period ending in "07" gives 7. Rows are ordered by date, serie, number and
        ' line, which keeps each entry's lines together in the grid and sheets.
        cmd.CommandText = sql

        Dim dr As SqlDataReader = cmd.ExecuteReader()
        While dr.Read()
            Dim cta As String = Trim(dr("id_cuentactb").ToString())
            Dim polId As String = Trim(dr("Poliza").ToString())
            Dim nombreCta As String = Trim(dr("NombreCta").ToString())

            ' Proveedor de contraparte
            Dim prov As String = ""
            ' Entries that ObtenerContraparte could not name get an empty Proveedor.
            If contraparte.ContainsKey(polId) Then
                prov = contraparte(polId)
            End If

            ' NULL Debe or Haber is stored as 0 so later CDec conversions and sums do not fail on
            ' DBNull.
            dt.Rows.Add( _
                Trim(dr("Id_Sucursal").ToString()), _
                dr("Fecha"), _
                Trim(dr("PolizaDisplay").ToString()), _
                cta, _
                GetNivel2Nombre(cta), _
                nombreCta, _
                prov, _
                If(IsDBNull(dr("Debe")), 0D, CDec(dr("Debe"))), _
                If(IsDBNull(dr("Haber")), 0D, CDec(dr("Haber"))), _
                Trim(dr("Concepto").ToString()), _
                Trim(dr("Referencia").ToString()), _
                CInt(dr("Mes")), _
                polId)
        End While
        dr.Close()

        Return dt
    End Function
#End Region

    ''' <summary>
    ''' Runs the four data steps, fills the grid and a totals row, then updates the labels; any
    ''' runtime error jumps to Err_Carga, which stops the loading thread and shows the message.
    ''' </summary>
    Private Sub cmdConsultar_Click(sender As Object, e As EventArgs) Handles cmdConsultar.Click
        On Error GoTo Err_Carga

        ' Only the year is validated; the month combos are converted with CInt directly.
        If Not IsNumeric(CboEjercicio.Text) Then
            MsgBox("Seleccione un ejercicio valido", MsgBoxStyle.Exclamation, "Atencion")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' A fresh thread per click, since a Thread object cannot be restarted after Abort.
        hiloLoading = New System.Threading.Thread(procesoLoading)
        hiloLoading.Start()

        Dim ejercicio As Integer = CInt(CboEjercicio.Text)
        Dim mesIni As Integer = CInt(CboMesInicio.Text)
        Dim mesFin As Integer = CInt(CboMesFin.Text)

        ' Cargar diccionario de cuentas nivel 2
        CargarCuentaNombres()

        ' Obtener polizas que tienen 6101 en el rango
        Dim polizas6101 As List(Of String) = ObtenerPolizas6101(ejercicio, mesIni, mesFin)

        ' Obtener contraparte por poliza (NOMBRE COMPLETO)
        Dim contraparte As Dictionary(Of String, String) = ObtenerContraparte(ejercicio, mesIni, mesFin, polizas6101)

        ' Obtener todos los renglones de las polizas
        dtDetalle = ObtenerDetalle(ejercicio, mesIni, mesFin, contraparte, polizas6101)

        ' Limpiar grid
        Grid.Rows.Clear()
        ' Maximum is at least 1 because the row count can be 0, and Math.Min below keeps Value
        ' from exceeding it.
        Barra.Value = 0
        Barra.Maximum = If(dtDetalle.Rows.Count > 0, dtDetalle.Rows.Count, 1)

        Dim totalDebe As Decimal = 0, totalHaber As Decimal = 0

        For Each dr As DataRow In dtDetalle.Rows
            Grid.Rows.Add( _
                dr("Sucursal"), _
                Format(CDate(dr("Fecha")), "dd/MM/yyyy"), _
                dr("Poliza"), _
                dr("Cuenta"), _
                dr("TipoGasto"), _
                dr("Nombre"), _
                dr("Proveedor"), _
                FormatNumber(dr("Debe"), 2), _
                FormatNumber(dr("Haber"), 2), _
                dr("Concepto"), _
                dr("Referencia"))

            ' Only 6101 lines are totalled; the other lines of the same entries are shown but not
            ' summed. An entry with 6101 Debe 100, IVA Debe 16 and a provider line Haber 116 adds
            ' 100 to the Debe total and 0 to the Haber total.
            If dr("Cuenta").ToString().StartsWith("6101") Then
                totalDebe += CDec(dr("Debe"))
                totalHaber += CDec(dr("Haber"))
            End If
            Barra.Value = Math.Min(Barra.Value + 1, Barra.Maximum)
        Next

        ' Fila de totales
        Grid.Rows.Add("", "", "", "", "", "", "TOTAL 6101:", FormatNumber(totalDebe, 2), FormatNumber(totalHaber, 2), "", "")
        ' The row just added is the last one, so Count - 1 addresses the totals row.
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightCyan
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Bold)

        ' Info
        Dim periodoStr As String = NombreMes(mesIni) & If(mesIni <> mesFin, "-" & NombreMes(mesFin), "")
        ' The period label shows one month or a range: mesIni 1 and mesFin 3 give "ENE-MAR", equal
        ' months give "ENE".
        LblInfo.Text = dtDetalle.Rows.Count & " lineas | " & NetVariables.Glb_Id_Empresa & " | " & periodoStr & " " & ejercicio.ToString()
        Me.Text = "Reporte Gastos Financieros - " & Trim(NetVariables.Glb_Id_Empresa) & " (" & dtDetalle.Rows.Count & ")"

        ' The loading thread is stopped before the cursor is restored and the sub exits, so the
        ' error handler below is not reached on success.
        hiloLoading.Abort()
        Me.Cursor = Cursors.Default
        Exit Sub

Err_Carga:
        ' The thread may not exist or may already have ended when the error occurs, hence both
        ' checks before Abort.
        If hiloLoading IsNot Nothing AndAlso hiloLoading.IsAlive Then hiloLoading.Abort()
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error al Consultar")
    End Sub

#Region "EXPORTAR EXCEL"
    ''' <summary>
    ''' Builds the data again from the current combo values rather than from dtDetalle, so an export
    ''' works without a prior consult and matches whatever is selected now.
    ''' </summary>
    Private Sub cmdExportarExcel_Click(sender As Object, e As EventArgs) Handles cmdExportarExcel.Click
        If Not IsNumeric(CboEjercicio.Text) Then
            MsgBox("Seleccione un ejercicio valido", MsgBoxStyle.Exclamation, "Atencion")
            Exit Sub
        End If

        Dim saveDialog As New SaveFileDialog()
        saveDialog.Filter = "Excel (*.xlsx)|*.xlsx"
        saveDialog.FileName = "GTOS_FINANCIEROS_" & Trim(NetVariables.Glb_Id_Empresa) & "_" & CboEjercicio.Text & ".xlsx"

        ' A cancelled dialog leaves before the loading thread starts, so there is nothing to stop.
        If saveDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        hiloLoading = New System.Threading.Thread(procesoLoading)
        hiloLoading.Start()

        Try
            Dim ejercicio As Integer = CInt(CboEjercicio.Text)
            Dim mesIni As Integer = CInt(CboMesInicio.Text)
            Dim mesFin As Integer = CInt(CboMesFin.Text)

            ' Preparar datos
            CargarCuentaNombres()
            Dim polizas6101 As List(Of String) = ObtenerPolizas6101(ejercicio, mesIni, mesFin)
            Dim contraparte As Dictionary(Of String, String) = ObtenerContraparte(ejercicio, mesIni, mesFin, polizas6101)
            Dim dt As DataTable = ObtenerDetalle(ejercicio, mesIni, mesFin, contraparte, polizas6101)

            ' ExcelPackage.LicenseContext = LicenseContext.Commercial (EPPlus 5+ only; 4.5.3.3 needs no licence declaration)
            Using package As New ExcelPackage()

                ' === HOJAS POR MES ===
                For mesNum As Integer = mesIni To mesFin
                    ' Filters on the integer Mes column; a month with no lines gets no sheet, so
                    ' sheet count can be lower than the number of months in the range.
                    Dim rows() As DataRow = dt.Select("Mes = " & mesNum.ToString())
                    If rows.Length = 0 Then Continue For

                    ' Mid takes characters 3-4 of the year, so the sheet name ends in the month
                    ' abbreviation plus the last two year digits; with the company prefix, each
                    ' month's sheet name is unique in the workbook.
                    Dim mesStr As String = NombreMes(mesNum) & Mid(ejercicio.ToString(), 3, 2)  ' ENE26
                    Dim ws As ExcelWorksheet = package.Workbook.Worksheets.Add(Trim(NetVariables.Glb_Id_Empresa) & " " & mesStr)

                    ' Encabezados
                    Dim headers() As String = {"Sucursal", "Fecha", "Poliza", "Cuenta", "Tipo Gasto", "Nombre", _
                                                "Proveedor", "Debe", "Haber", "Concepto", "Referencia"}
                    ' One width per header, both arrays holding eleven entries; j runs from 1
                    ' because worksheet cells and columns are 1-based.
                    Dim anchos() As Integer = {15, 12, 12, 20, 30, 40, 55, 15, 15, 75, 18}
                    For j As Integer = 1 To headers.Length
                        Dim c As ExcelRange = ws.Cells(1, j)
                        c.Value = headers(j - 1)
                        c.Style.Font.Bold = True
                        c.Style.Font.Color.SetColor(Color.White)
                        c.Style.Fill.PatternType = ExcelFillStyle.Solid
                        c.Style.Fill.BackgroundColor.SetColor(Color.FromArgb(68, 114, 196))
                        c.Style.HorizontalAlignment = ExcelHorizontalAlignment.Center
                        ws.Column(j).Width = anchos(j - 1)
                    Next

                    ' Datos
                    Dim r As Integer = 2
                    For Each dr As DataRow In rows
                        ws.Cells(r, 1).Value = dr("Sucursal").ToString()
                        ' Stored as a real date value with a display format, so Excel can sort and
                        ' filter it as a date.
                        ws.Cells(r, 2).Value = CDate(dr("Fecha"))
                        ws.Cells(r, 2).Style.Numberformat.Format = "DD/MM/YYYY"
                        ws.Cells(r, 3).Value = dr("Poliza").ToString()
                        ws.Cells(r, 4).Value = dr("Cuenta").ToString()
                        ws.Cells(r, 5).Value = dr("TipoGasto").ToString()
                        ws.Cells(r, 6).Value = dr("Nombre").ToString()
                        ws.Cells(r, 7).Value = dr("Proveedor").ToString()
                        ws.Cells(r, 8).Value = CDec(dr("Debe"))
                        ws.Cells(r, 8).Style.Numberformat.Format = "#,##0.00"
                        ws.Cells(r, 9).Value = CDec(dr("Haber"))
                        ws.Cells(r, 9).Style.Numberformat.Format = "#,##0.00"
                        ws.Cells(r, 10).Value = dr("Concepto").ToString()
                        ws.Cells(r, 11).Value = dr("Referencia").ToString()
                        r += 1
                    Next

                    ' === TOTALES VALIDACION ===
                    r += 1
                    ws.Cells(r, 7).Value = "TOTAL"
                    ws.Cells(r, 7).Style.Font.Bold = True

                    ' Unlike the grid, these totals cover every line of the month, not just 6101;
                    ' for balanced entries, as in the 100/16/116 example, Debe and Haber totals
                    ' match.
                    Dim totalDebeV As Decimal = rows.Sum(Function(x) CDec(x("Debe")))
                    Dim totalHaberV As Decimal = rows.Sum(Function(x) CDec(x("Haber")))
                    ws.Cells(r, 8).Value = totalDebeV
                    ws.Cells(r, 8).Style.Numberformat.Format = "#,##0.00"
                    ws.Cells(r, 8).Style.Font.Bold = True
                    ws.Cells(r, 9).Value = totalHaberV
                    ws.Cells(r, 9).Style.Numberformat.Format = "#,##0.00"
                    ws.Cells(r, 9).Style.Font.Bold = True

                    ' === RESUMEN POR PROVEEDOR ===
                    ' Construir diccionario poliza -> proveedor para acumular IVA
                    Dim polizaProveedorMap As New Dictionary(Of String, String)
                    ' Keyed by the displayed Serie-Numero; the first non-empty provider seen for
                    ' each entry is used for all its lines below.
                    For Each dr2 As DataRow In rows
                        Dim prov As String = dr2("Proveedor").ToString()
                        Dim polId As String = dr2("Poliza").ToString()
                        If prov.Length > 0 AndAlso Not polizaProveedorMap.ContainsKey(polId) Then
                            polizaProveedorMap.Add(polId, prov)
                        End If
                    Next

                    ' Acumular por proveedor
                    ' Estructura: proveedor -> {gasto_debe, gasto_haber, iva_debe, iva_haber}
                    Dim resumen As New Dictionary(Of String, Decimal())

                    ' Tambien necesitamos totales por categoria para el cuadro resumen
                    ' categoria -> {debe, haber}
                    Dim resumenCat As New Dictionary(Of String, Decimal())

                    Dim totalGastoD As Decimal = 0
                    Dim totalGastoH As Decimal = 0

                    For Each dr As DataRow In rows
                        Dim cuenta As String = dr("Cuenta").ToString()
                        Dim categoria As String = Classify(cuenta)
                        Dim polId As String = dr("Poliza").ToString()
                        Dim prov As String = ""

                        ' Resolution order is the entry's mapped provider, then the line's own
                        ' value, then the "SIN IDENTIFICAR" bucket, so lines of unnamed entries
                        ' are grouped together.
                        If polizaProveedorMap.ContainsKey(polId) Then
                            prov = polizaProveedorMap(polId)
                        ElseIf dr("Proveedor").ToString().Length > 0 Then
                            prov = dr("Proveedor").ToString()
                        Else
                            prov = "SIN IDENTIFICAR"
                        End If

                        ' Acumular por proveedor
                        If Not resumen.ContainsKey(prov) Then
                            ' VB array bounds are upper indices, so this holds four values: gasto
                            ' debe, gasto haber, iva debe, iva haber.
                            resumen.Add(prov, New Decimal(3) {})
                        End If
                        ' Arrays are reference types, so adding to vals updates the array stored
                        ' in the dictionary.
                        Dim vals As Decimal() = resumen(prov)

                        ' Lines that are neither 6101 nor IVA, such as a 2101 provider line, still
                        ' create the provider row but add nothing to it.
                        If cuenta.StartsWith("6101") Then
                            vals(0) += CDec(dr("Debe"))     ' gasto debe
                            vals(1) += CDec(dr("Haber"))    ' gasto haber
                        ElseIf categoria = "IVA" Then
                            vals(2) += CDec(dr("Debe"))     ' iva debe
                            vals(3) += CDec(dr("Haber"))    ' iva haber
                        End If

                        ' Acumular por categoria (para cuadro resumen)
                        If categoria = "COMISIONES" OrElse categoria = "INTERESES" OrElse _
                           categoria = "MORATORIOS" OrElse categoria = "PERDIDA CAMBIARIA" OrElse _
                           categoria = "AVALUOS Y OTROS" Then
                            ' Only the five 6101 subcategories feed this table. A 6101 line
                            ' classified "OTRO" is counted in totalGastoD/H below but not here, so
                            ' a difference between TOTAL GASTO FINANCIERO and the check block
                            ' points to such lines.
                            If Not resumenCat.ContainsKey(categoria) Then
                                ' Upper bound 1 gives two values: debe and haber.
                                resumenCat.Add(categoria, New Decimal(1) {})
                            End If
                            resumenCat(categoria)(0) += CDec(dr("Debe"))
                            resumenCat(categoria)(1) += CDec(dr("Haber"))
                        End If

                        ' Acumular totales para check (solo cuentas 6101)
                        If cuenta.StartsWith("6101") Then
                            totalGastoD += CDec(dr("Debe"))
                            totalGastoH += CDec(dr("Haber"))
                        End If
                    Next

                    ' Escribir tabla resumen por proveedor (columnas M-Q)
                    Dim startCol As Integer = 13
                    ' Column 13 is M, so the five headers fill M to Q beside the data; column 18
                    ' stays blank before the category table at 19.
                    Dim resumenHeaders() As String = {"Proveedor", "Gasto Debe", "Gasto Haber", "IVA Debe", "IVA Haber"}
                    For j As Integer = 0 To resumenHeaders.Length - 1
                        Dim c As ExcelRange = ws.Cells(1, startCol + j)
                        c.Value = resumenHeaders(j)
                        c.Style.Font.Bold = True
                        c.Style.Font.Color.SetColor(Color.White)
                        c.Style.Fill.PatternType = ExcelFillStyle.Solid
                        c.Style.Fill.BackgroundColor.SetColor(Color.FromArgb(68, 114, 196))
                    Next
                    ws.Column(startCol).Width = 60
                    For j As Integer = 1 To 4
                        ws.Column(startCol + j).Width = 18
                    Next

                    ' Summary rows start at row 2 and share rows with the data lines, in separate
                    ' columns.
                    Dim sr As Integer = 2
                    Dim totalR_GD As Decimal = 0, totalR_GH As Decimal = 0
                    Dim totalR_ID As Decimal = 0, totalR_IH As Decimal = 0
                    ' Providers are listed alphabetically; the running sums feed the "Total
                    ' general" row.
                    For Each kvp As KeyValuePair(Of String, Decimal()) In resumen.OrderBy(Function(x) x.Key)
                        ws.Cells(sr, startCol).Value = kvp.Key
                        ws.Cells(sr, startCol + 1).Value = kvp.Value(0)
                        ws.Cells(sr, startCol + 1).Style.Numberformat.Format = "#,##0.00"
                        ws.Cells(sr, startCol + 2).Value = kvp.Value(1)
                        ws.Cells(sr, startCol + 2).Style.Numberformat.Format = "#,##0.00"
                        ws.Cells(sr, startCol + 3).Value = kvp.Value(2)
                        ws.Cells(sr, startCol + 3).Style.Numberformat.Format = "#,##0.00"
                        ws.Cells(sr, startCol + 4).Value = kvp.Value(3)
                        ws.Cells(sr, startCol + 4).Style.Numberformat.Format = "#,##0.00"
                        totalR_GD += kvp.Value(0) : totalR_GH += kvp.Value(1)
                        totalR_ID += kvp.Value(2) : totalR_IH += kvp.Value(3)
                        sr += 1
                    Next

                    ' Total de la tabla resumen
                    ws.Cells(sr, startCol).Value = "Total general"
                    ws.Cells(sr, startCol).Style.Font.Bold = True
                    ws.Cells(sr, startCol + 1).Value = totalR_GD
                    ws.Cells(sr, startCol + 1).Style.Numberformat.Format = "#,##0.00"
                    ws.Cells(sr, startCol + 1).Style.Font.Bold = True
                    ws.Cells(sr, startCol + 2).Value = totalR_GH
                    ws.Cells(sr, startCol + 2).Style.Numberformat.Format = "#,##0.00"
                    ws.Cells(sr, startCol + 2).Style.Font.Bold = True
                    ws.Cells(sr, startCol + 3).Value = totalR_ID
                    ws.Cells(sr, startCol + 3).Style.Numberformat.Format = "#,##0.00"
                    ws.Cells(sr, startCol + 3).Style.Font.Bold = True
                    ws.Cells(sr, startCol + 4).Value = totalR_IH
                    ws.Cells(sr, startCol + 4).Style.Numberformat.Format = "#,##0.00"
                    ws.Cells(sr, startCol + 4).Style.Font.Bold = True

                    ' === TABLA RESUMEN POR CATEGORIA ===
                    Dim catCol As Integer = 19
                    ' The category headers go in columns 19 to 21, S to U, on the same header row
                    ' as the data.
                    Dim catHeaders() As String = {"Categoria", "Debe", "Haber"}
                    For j As Integer = 0 To catHeaders.Length - 1
                        Dim c As ExcelRange = ws.Cells(1, catCol + j)
                        c.Value = catHeaders(j)
                        c.Style.Font.Bold = True
                        c.Style.Font.Color.SetColor(Color.White)
                        c.Style.Fill.PatternType = ExcelFillStyle.Solid
                        c.Style.Fill.BackgroundColor.SetColor(Color.FromArgb(68, 114, 196))
                    Next
                    ws.Column(catCol).Width = 25
                    ws.Column(catCol + 1).Width = 18
                    ws.Column(catCol + 2).Width = 18

                    Dim cr As Integer = 2
                    Dim totalCatD As Decimal = 0, totalCatH As Decimal = 0
                    ' Categories are listed alphabetically rather than in Classify order.
                    For Each kvp As KeyValuePair(Of String, Decimal()) In resumenCat.OrderBy(Function(x) x.Key)
                        ws.Cells(cr, catCol).Value = kvp.Key
                        ws.Cells(cr, catCol + 1).Value = kvp.Value(0)
                        ws.Cells(cr, catCol + 1).Style.Numberformat.Format = "#,##0.00"
                        ws.Cells(cr, catCol + 2).Value = kvp.Value(1)
                        ws.Cells(cr, catCol + 2).Style.Numberformat.Format = "#,##0.00"
                        totalCatD += kvp.Value(0) : totalCatH += kvp.Value(1)
                        cr += 1
                    Next
                    ws.Cells(cr, catCol).Value = "TOTAL GASTO FINANCIERO"
                    ws.Cells(cr, catCol).Style.Font.Bold = True
                    ws.Cells(cr, catCol + 1).Value = totalCatD
                    ws.Cells(cr, catCol + 1).Style.Numberformat.Format = "#,##0.00"
                    ws.Cells(cr, catCol + 1).Style.Font.Bold = True
                    ws.Cells(cr, catCol + 2).Value = totalCatH
                    ws.Cells(cr, catCol + 2).Style.Numberformat.Format = "#,##0.00"
                    ws.Cells(cr, catCol + 2).Style.Font.Bold = True

                    ' Check de totales
                    cr += 2
                    ' The check block starts two rows below the category total and repeats the
                    ' 6101 Debe and Haber sums accumulated above.
                    ws.Cells(cr, catCol).Value = "CHECK AUXILIAR 6101:"
                    ws.Cells(cr, catCol).Style.Font.Bold = True
                    ws.Cells(cr, catCol).Style.Font.Color.SetColor(Color.Red)
                    cr += 1
                    ws.Cells(cr, catCol).Value = "Debe 6101.xx"
                    ws.Cells(cr, catCol + 1).Value = totalGastoD
                    ws.Cells(cr, catCol + 1).Style.Numberformat.Format = "#,##0.00"
                    ws.Cells(cr, catCol + 1).Style.Font.Bold = True
                    cr += 1
                    ws.Cells(cr, catCol).Value = "Haber 6101.xx"
                    ws.Cells(cr, catCol + 1).Value = totalGastoH
                    ws.Cells(cr, catCol + 1).Style.Numberformat.Format = "#,##0.00"
                    ws.Cells(cr, catCol + 1).Style.Font.Bold = True
                Next

                ' The file is written once, after every month sheet has been built inside the
                ' Using block.
                Dim fi As New System.IO.FileInfo(saveDialog.FileName)
                package.SaveAs(fi)
            End Using

            ' The thread stops before the success message so the loading box does not stay over
            ' the message box.
            hiloLoading.Abort()
            Me.Cursor = Cursors.Default
            MsgBox("Archivo exportado correctamente:" & vbCrLf & saveDialog.FileName, MsgBoxStyle.Information, "Exportar Excel")

        Catch ex As Exception
            ' Any failure in the data steps or the workbook lands here; the thread is stopped only
            ' if it is still running.
            If hiloLoading IsNot Nothing AndAlso hiloLoading.IsAlive Then hiloLoading.Abort()
            Me.Cursor = Cursors.Default
            MsgBox("Error al exportar: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Keeps SSTab filling the form height above FrameAcciones, minus a 40-pixel margin.
    ''' </summary>
    Private Sub frmReporteGtosFinancieros_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        SSTab.Height = Me.Height - FrameAcciones.Height - 40
    End Sub

End Class
