' Shows, for one company and fiscal year, the net expense balances of four account groups over the
' selected month and up to two months before it. Results appear as a tree of parent account, then
' branch, then detail account, then journal entry. Pressing search rebuilds the month columns,
' queries the balance table into a shared result table, loads the parent account names and fills
' the grid. Clicking a branch or detail row expands or collapses it, and journal entries are
' fetched from the database the first time they are expanded. The same result table feeds an Excel
' export at three depths, with one worksheet per expense group.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop

''' <summary>
''' Grid rows identify their level through their Tag: "CONCEPTO" for a parent account total, "SUC"
''' for a branch total, "EMP|account|BRANCH" for a detail account and "POL" for a journal entry
''' line. The expand and collapse code finds a row's children by scanning the rows after it, so
''' children must always sit directly below their parent.
''' </summary>
Public Class frmAnaliticasSucursal

    ' ======================================================================
    ' CONSTANTES
    ' ======================================================================

    Private ReadOnly _mesSufijos() As String = {
        "ene", "feb", "mar", "abr", "may", "jun",
        "jul", "ago", "sep", "oct", "nov", "dic"}

    ''' <summary>
    ''' Month names, indexed by month minus one. They fill the month combo, label the month columns
    ''' and headers, and form the period caption of the export.
    ''' </summary>
    Private ReadOnly _mesNombres() As String = {
        "ENERO", "FEBRERO", "MARZO", "ABRIL", "MAYO", "JUNIO",
        "JULIO", "AGOSTO", "SEPTIEMBRE", "OCTUBRE", "NOVIEMBRE", "DICIEMBRE"}

    ''' <summary>
    ''' Maps an account number prefix to a category key. The keys also serve as worksheet names in
    ''' the export. ObtenerCategoria checks the prefixes with StartsWith.
    ''' </summary>
    Private ReadOnly _categoriaCuentas As New Dictionary(Of String, String) From {
        {"6102", "VENTAS"},
        {"6103", "ADMON"},
        {"6104", "OPERACION FIJOS"},
        {"6107", "OP. PERSONAL"}}

    ''' <summary>
    ''' Category key to the subtitle printed on the second row of each exported sheet.
    ''' </summary>
    Private ReadOnly _categoriaTitulos As New Dictionary(Of String, String) From {
        {"VENTAS", "GASTOS DE VENTA"},
        {"ADMON", "GASTOS DE ADMINISTRACION"},
        {"OPERACION FIJOS", "GASTOS DE OPERACION"},
        {"OP. PERSONAL", "GASTOS OPERATIVOS DEL PERSONAL"}}

    ''' <summary>
    ''' Category key to a short expense-type label. Both operation categories share "G OPER".
    ''' </summary>
    Private ReadOnly _categoriaTipos As New Dictionary(Of String, String) From {
        {"VENTAS", "G VTA"},
        {"ADMON", "G ADMON"},
        {"OPERACION FIJOS", "G OPER"},
        {"OP. PERSONAL", "G OPER"}}

    ' Colores: DGV principal
    Private ReadOnly _colorConcepto As Color = Color.FromArgb(120, 27, 27)     ' 781B1B
    ''' <summary>
    ''' Branch row background in the grid. The export uses this same value as the font color of
    ''' branch rows.
    ''' </summary>
    Private ReadOnly _colorSuc As Color = Color.FromArgb(55, 90, 127)          ' 375A7F - AZUL
    ''' <summary>
    ''' Background of detail-account rows in the grid and in the export.
    ''' </summary>
    Private ReadOnly _colorEmp As Color = Color.FromArgb(220, 230, 241)        ' #DCE6F1
    ''' <summary>
    ''' Background of journal entry rows in the grid and in the export.
    ''' </summary>
    Private ReadOnly _colorPol As Color = Color.FromArgb(248, 248, 242)

    ' ======================================================================
    ' VARIABLES DE INSTANCIA
    ' ======================================================================

    Private _dtResultado As DataTable
    ''' <summary>
    ''' Last search result, with one row per detail account and branch and one Mes_n column per
    ''' queried month. Nothing means no search has run yet, or the month changed since the last
    ''' search, and export is then refused.
    ''' </summary>
    Private _mesesConsulta As List(Of Integer)
    ''' <summary>
    ''' Months currently queried, in ascending order, set by ConfigurarGrid. Every position-based
    ''' month index in this class (mesIdx, mi, m) is a position in this list, not a month number.
    ''' </summary>
    Private _nombresPadre As Dictionary(Of String, String)
    ''' <summary>
    ''' Parent account number mapped to its account name. Filled by Buscar and used for the
    ''' description of concept rows.
    ''' </summary>
    Private _polizasCargadas As New HashSet(Of String)

    ' Conteos para el Grid Principal
    Private _totalConceptos As Integer = 0
    Private _totalSucursales As Integer = 0

    ' Constantes de nivel
    Private Const NIVEL_SUCURSAL As Integer = 1
    Private Const NIVEL_EMPLEADO As Integer = 2
    Private Const NIVEL_POLIZA As Integer = 3

    ' ======================================================================
    ' CONSTRUCTOR
    ' ======================================================================
    Public Sub New()
        InitializeComponent()
    End Sub

    ' ======================================================================
    ' LOAD
    ' ======================================================================
    Private Sub frmAnaliticasSucursal_Load(ByVal sender As System.Object,
                                             ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any failure while filling the combos is reported in a message box instead of aborting
        ' the form load.
        On Error GoTo ManejoError

        pubRellenarCboEmpresas(cboEmpresa, False)
        ' Defaults the fiscal year to the current year.
        nudEjercicio.Value = Year(Date.Now)

        Dim i As Integer
        For i = 0 To 11
            cboMes.Items.Add(_mesNombres(i))
        Next
        ' Selects the current month. Setting SelectedIndex raises cboMes_SelectedIndexChanged,
        ' which only clears the empty grid at this point.
        cboMes.SelectedIndex = IIf(Month(Date.Now) = 1, 0, Month(Date.Now) - 1)

        ' Llenar combo tipo de gasto
        cboTipoGasto.Items.AddRange(New Object() {
            "TODOS",
            "GASTOS DE VENTA",
            "GASTOS DE ADMINISTRACION",
            "GASTOS DE OPERACION",
            "GASTOS OP. PERSONAL"
        })
        ' The order of these items matters: ObtenerFiltroTipoSQL maps the selected index to an
        ' account prefix by position.
        cboTipoGasto.SelectedIndex = 0

        Exit Sub
ManejoError:
        MsgBox("Error al cargar: " & Err.Description, vbCritical)
    End Sub

    ' ======================================================================
    ' CONFIGURAR GRID
    ' ======================================================================
    Private Sub ConfigurarGrid()
        ' The month columns depend on the selected month, so all columns are dropped and rebuilt
        ' on every search.
        dgvAnaliticas.Columns.Clear()

        ' Must run before Buscar, because the SQL month columns and every later month lookup read
        ' _mesesConsulta.
        _mesesConsulta = ObtenerMesesConsulta(cboMes.SelectedIndex + 1)

        ' Columnas fijas
        dgvAnaliticas.Columns.Add("colTipo", "")
        ' The first four columns match the first four values of each row array built in PoblarGrid
        ' and CargarPolizas: the +/- marker, account, branch and description.
        dgvAnaliticas.Columns("colTipo").Width = 35

        dgvAnaliticas.Columns.Add("colCuenta", "CUENTA")
        dgvAnaliticas.Columns("colCuenta").Width = 140

        dgvAnaliticas.Columns.Add("colSucursal", "SUCURSAL")
        dgvAnaliticas.Columns("colSucursal").Width = 140

        dgvAnaliticas.Columns.Add("colDetalle", "DESCRIPCION")
        dgvAnaliticas.Columns("colDetalle").Width = 280

        ' Columnas de meses dinamicas
        For Each mes As Integer In _mesesConsulta
            Dim col As New DataGridViewTextBoxColumn()
            ' Named by month number, for example colMes7. The values are Decimal and are shown
            ' with two decimals, right-aligned.
            col.Name = "colMes" & mes
            col.HeaderText = _mesNombres(mes - 1)
            col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            col.DefaultCellStyle.Format = "N2"
            col.Width = 120
            dgvAnaliticas.Columns.Add(col)
        Next
    End Sub

    ' ======================================================================
    ' OBTENER MESES A CONSULTAR
    ' ======================================================================
    Private Function ObtenerMesesConsulta(ByVal mesSel As Integer) As List(Of Integer)
        Dim meses As New List(Of Integer)
        ' Returns the selected month plus up to two months before it, never going below January.
        ' For example, 7 gives {5,6,7}, 2 gives {1,2} and 1 gives {1}.
        Dim mesInicio As Integer = Math.Max(1, mesSel - 2)
        For m As Integer = mesInicio To mesSel
            meses.Add(m)
        Next
        Return meses
    End Function

    ' ======================================================================
    ' OBTENER CUENTA PADRE
    ' ======================================================================
    Private Function ObtenerCuentaPadre(ByVal cuenta As String) As String
        ' Keeps only the first two dot-separated segments, so "6102.001.005" becomes "6102.001". A
        ' number with no dot is returned unchanged.
        Dim partes() As String = cuenta.Split("."c)
        If partes.Length >= 2 Then
            Return partes(0) & "." & partes(1)
        End If
        Return cuenta
    End Function

    ' ======================================================================
    ' OBTENER CATEGORIA DESDE CUENTA
    ' ======================================================================
    Private Function ObtenerCategoria(ByVal cuenta As String) As String
        ' The first prefix that matches wins. Anything matching none of the prefixes becomes
        ' "OTROS", a category the export never writes a sheet for.
        For Each kvp As KeyValuePair(Of String, String) In _categoriaCuentas
            If cuenta.StartsWith(kvp.Key) Then
                Return kvp.Value
            End If
        Next
        Return "OTROS"
    End Function

    ' ======================================================================
    ' OBTENER TIPO DE GASTO DESDE CUENTA
    ' ======================================================================
    Private Function ObtenerTipoGasto(ByVal cuenta As String) As String
        ' Goes through the category so that the prefix rules live in one place. An unknown
        ' category gives "OTRO".
        Dim cat As String = ObtenerCategoria(cuenta)
        If _categoriaTipos.ContainsKey(cat) Then
            Return _categoriaTipos(cat)
        End If
        Return "OTRO"
    End Function

    ' ======================================================================
    ' OBTENER VALOR MES DEL DATAROW
    ' ======================================================================
    Private Function ObtenerValorMes(ByVal row As DataRow, ByVal mesIdx As Integer) As Decimal
        ' mesIdx is a position in _mesesConsulta. With months {5,6,7}, a mesIdx of 1 reads column
        ' Mes_6. A null balance counts as zero.
        Dim columnName As String = "Mes_" & _mesesConsulta(mesIdx)
        Return IIf(IsDBNull(row(columnName)), 0D, row(columnName))
    End Function

    ' ======================================================================
    ' EVENTO BOTON BUSCAR
    ' ======================================================================
    Private Sub btnBuscar_Click(ByVal sender As System.Object,
                                 ByVal e As System.EventArgs) Handles btnBuscar.Click
        Me.Cursor = Cursors.WaitCursor
        lblInfo.Text = "Consultando..."
        ' Lets the wait cursor and the "Consultando..." label repaint before the blocking query
        ' runs.
        Application.DoEvents()

        Try
            ' Any exception from rebuilding the columns, querying or filling the grid ends up in
            ' the message box, and the cursor is restored in every case.
            ConfigurarGrid()
            Call Buscar()
        Catch ex As Exception
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ' ======================================================================
    ' METODO BUSCAR
    ' ======================================================================
    Private Sub Buscar()
        Dim empresa As String = Trim(cboEmpresa.Text)
        ' The year is passed to SQL as text.
        Dim ejercicio As String = CInt(nudEjercicio.Value).ToString
        Dim cmd As String
        Dim columnasMeses As String = ""

        ' Builds one net column per month as debit minus credit, with missing values taken as
        ' zero. For month 3 it adds ", (ISNULL(s.debe_mar, 0) - ISNULL(s.haber_mar, 0)) as Mes_3".
        For Each m As Integer In _mesesConsulta
            Dim sufijo As String = _mesSufijos(m - 1)
            columnasMeses &= ", (ISNULL(s.debe_" & sufijo & ", 0) - ISNULL(s.haber_" & sufijo & ", 0)) as Mes_" & m
        Next

        ' Only accounts marked as postable are returned, each with one row per branch. Ordering by
        ' account number is what later gives parent accounts their order in the grid. Company and
        ' year are parameters; the type filter is one of the fixed fragments from
        ' ObtenerFiltroTipoSQL.
        cmd = "SELECT c.id_cuentactb, c.Nombre, s.id_sucursal" & columnasMeses & " " &
              "FROM CuentasCtb c " &
              "INNER JOIN CtbSaldos s ON c.id_cuentactb = s.id_cuentactb AND c.id_empresa = s.id_empresa " &
              "WHERE c.id_empresa = @empresa " &
              "AND s.ejercicio = @ejercicio " &
              "AND c.Afectable = 'SI' " &
              ObtenerFiltroTipoSQL(cboTipoGasto.SelectedIndex) & " " &
              "ORDER BY c.id_cuentactb, s.id_sucursal"

        _dtResultado = New DataTable()
        Dim dt As New SqlDataAdapter(cmd, Glb_cnnServer)
        dt.SelectCommand.Parameters.AddWithValue("@empresa", empresa)
        dt.SelectCommand.Parameters.AddWithValue("@ejercicio", ejercicio)
        dt.Fill(_dtResultado)

        ' Cargar nombres de cuentas padre
        _nombresPadre = New Dictionary(Of String, String)()
        ' Rebuilding the grid removes any inserted journal entry rows, so the loaded-entries cache
        ' must be emptied as well.
        _polizasCargadas.Clear()

        If _dtResultado.Rows.Count > 0 Then
            Dim cuentasPadre As New HashSet(Of String)()
            For Each row As DataRow In _dtResultado.Rows
                ' Collects each distinct parent account once. The HashSet discards repeats.
                cuentasPadre.Add(ObtenerCuentaPadre(Trim(row("id_cuentactb").ToString())))
            Next

            If cuentasPadre.Count > 0 Then
                Dim listaCuentas As List(Of String) = cuentasPadre.ToList()
                ' Builds one placeholder per parent account, "@cta0,@cta1,…", so every account
                ' number is sent as a parameter rather than placed in the SQL text.
                Dim listaPadres As String = String.Join(",", listaCuentas.Select(Function(p, i) "@cta" & i))
                Dim dtPadres As New DataTable()
                Dim da As New SqlDataAdapter(
                    "SELECT id_cuentactb, Nombre FROM CuentasCtb " &
                    "WHERE id_empresa = @empresa " &
                    "AND id_cuentactb IN (" & listaPadres & ")",
                    Glb_cnnServer)
                da.SelectCommand.Parameters.AddWithValue("@empresa", empresa)
                For iPar As Integer = 0 To listaCuentas.Count - 1
                    da.SelectCommand.Parameters.AddWithValue("@cta" & iPar, listaCuentas(iPar))
                Next
                da.Fill(dtPadres)

                For Each rowP As DataRow In dtPadres.Rows
                    ' Parent accounts missing from the catalogue get no entry here. Their own
                    ' number is then shown as the description.
                    _nombresPadre(Trim(rowP("id_cuentactb").ToString())) = Trim(rowP("Nombre").ToString())
                Next
            End If
        End If

        ' Poblar Grid Principal
        Call PoblarGrid()
    End Sub

    ' ======================================================================
    ' OBTENER FILTRO TIPO DE GASTO PARA SQL
    ' ======================================================================
    Private Function ObtenerFiltroTipoSQL(ByVal tipoIndex As Integer) As String
        ' The index is the position in cboTipoGasto. 0, or -1 when nothing is selected, falls to
        ' Case Else and allows all four prefixes. The returned fragment uses the alias c, which
        ' CargarPolizasGlobal rewrites for its own query.
        Select Case tipoIndex
            Case 1 ' GASTOS DE VENTA
                Return "AND c.id_cuentactb LIKE '6102%'"
            Case 2 ' GASTOS DE ADMINISTRACION
                Return "AND c.id_cuentactb LIKE '6103%'"
            Case 3 ' GASTOS DE OPERACION
                Return "AND c.id_cuentactb LIKE '6104%'"
            Case 4 ' GASTOS OP. PERSONAL
                Return "AND c.id_cuentactb LIKE '6107%'"
            Case Else ' TODOS
                Return "AND (c.id_cuentactb LIKE '6102%' OR c.id_cuentactb LIKE '6103%' OR c.id_cuentactb LIKE '6104%' OR c.id_cuentactb LIKE '6107%')"
        End Select
    End Function

    ' ======================================================================
    ' POBLAR GRID PRINCIPAL (CONCEPTOS + SUCURSALES)
    ' ======================================================================
    Private Sub PoblarGrid()
        ' Clearing the rows also removes any journal entry rows inserted earlier.
        dgvAnaliticas.Rows.Clear()

        If _dtResultado Is Nothing OrElse _dtResultado.Rows.Count = 0 Then
            lblInfo.Text = "No se encontraron registros."
            _totalConceptos = 0 : _totalSucursales = 0
            Return
        End If

        ' Agrupar por cuenta padre > sucursal
        Dim datos As New Dictionary(Of String, Dictionary(Of String, List(Of DataRow)))
        ' Para preservar el orden de insercion:
        Dim cuentasOrdenadas As New List(Of String)

        ' Branches are trimmed and uppercased so that keys differing only in case or spaces merge.
        ' The same uppercased value is later stored in row tags and used as a journal query
        ' parameter.
        For Each row As DataRow In _dtResultado.Rows
            Dim cuenta As String = Trim(row("id_cuentactb").ToString())
            Dim cuentaPadre As String = ObtenerCuentaPadre(cuenta)
            Dim sucursal As String = Trim(row("id_sucursal").ToString()).ToUpper()

            If Not datos.ContainsKey(cuentaPadre) Then
                datos(cuentaPadre) = New Dictionary(Of String, List(Of DataRow))()
                ' Keeps parent accounts in first-seen order, which follows the query's ORDER BY on
                ' account number.
                cuentasOrdenadas.Add(cuentaPadre)
            End If

            If Not datos(cuentaPadre).ContainsKey(sucursal) Then
                datos(cuentaPadre)(sucursal) = New List(Of DataRow)()
            End If

            datos(cuentaPadre)(sucursal).Add(row)
        Next

        dgvAnaliticas.SuspendLayout()

        _totalConceptos = 0
        _totalSucursales = 0

        ' Fuentes y condicionales
        Dim incluirCeros As Boolean = chkMostrarCeros.Checked
        ' The fonts are created once and shared by every row of the same level.
        Dim fontBold9 As New Font(dgvAnaliticas.Font.FontFamily, 9.0F, FontStyle.Bold)
        Dim fontBold85 As New Font(dgvAnaliticas.Font.FontFamily, 8.5F, FontStyle.Bold)
        Dim fontBold825 As New Font(dgvAnaliticas.Font.FontFamily, 8.25F, FontStyle.Bold)
        Dim numMeses As Integer = _mesesConsulta.Count

        For Each cuentaPadre As String In cuentasOrdenadas
            Dim nombreCuenta As String = If(_nombresPadre.ContainsKey(cuentaPadre), _nombresPadre(cuentaPadre), cuentaPadre)
            Dim sucursalesMap As Dictionary(Of String, List(Of DataRow)) = datos(cuentaPadre)

            ' Branches are sorted alphabetically within each parent account.
            Dim sucOrdenadas As List(Of String) = sucursalesMap.Keys.OrderBy(Function(s) s).ToList()

            ' Totales del Concepto
            Dim totConceptoMes(numMeses - 1) As Decimal

            ' The concept total adds up every branch, including branches hidden below by the zero
            ' filter, so it can be more than the sum of the visible branch rows.
            For Each sucursal As String In sucOrdenadas
                For Each dr As DataRow In sucursalesMap(sucursal)
                    For m As Integer = 0 To numMeses - 1
                        totConceptoMes(m) += ObtenerValorMes(dr, m)
                    Next
                Next
            Next

            ' Grabar fila de Concepto (Rojo)
            Dim colsConc As New List(Of Object) From {"", cuentaPadre, "", nombreCuenta}
            For Each v As Decimal In totConceptoMes : colsConc.Add(v) : Next
            Dim rowCI As Integer = dgvAnaliticas.Rows.Add(colsConc.ToArray())
            With dgvAnaliticas.Rows(rowCI)
                .Tag = "CONCEPTO"
                .Height = 26
                .DefaultCellStyle.BackColor = _colorConcepto
                .DefaultCellStyle.ForeColor = Color.White
                .DefaultCellStyle.Font = fontBold9
            End With
            ' Concept rows are always added, even when every month is zero.
            _totalConceptos += 1

            ' Grabar filas de Sucursales (Azul)
            For Each sucursal As String In sucOrdenadas
                Dim listaRows As List(Of DataRow) = sucursalesMap(sucursal)
                Dim totalesSuc(numMeses - 1) As Decimal

                Dim tieneMovimiento As Boolean = False

                For Each dr As DataRow In listaRows
                    For m As Integer = 0 To numMeses - 1
                        Dim val As Decimal = ObtenerValorMes(dr, m)
                        totalesSuc(m) += val
                        If val <> 0 Then tieneMovimiento = True
                    Next
                Next

                ' Unless zeros are requested, a branch whose months are all zero is skipped,
                ' together with its detail rows.
                If Not incluirCeros AndAlso Not tieneMovimiento Then Continue For

                Dim cSuc As New List(Of Object) From {"[+]", "", sucursal, ""}
                For Each v As Decimal In totalesSuc : cSuc.Add(v) : Next

                Dim rowSucIdx As Integer = dgvAnaliticas.Rows.Add(cSuc.ToArray())
                With dgvAnaliticas.Rows(rowSucIdx)
                    .Tag = "SUC"
                    .Height = 24
                    .DefaultCellStyle.BackColor = _colorSuc
                    .DefaultCellStyle.ForeColor = Color.White
                    .DefaultCellStyle.Font = fontBold85
                End With
                ' Counts only the branch rows actually written.
                _totalSucursales += 1

                ' Empleados iniciales invisibles
                For Each dr As DataRow In listaRows
                    Dim ctaSuc As String = Trim(dr("id_cuentactb").ToString())
                    Dim nombreSuc As String = Trim(dr("Nombre").ToString())

                    Dim valsEmp(numMeses - 1) As Decimal
                    Dim empTieneValor As Boolean = False
                    For m As Integer = 0 To numMeses - 1
                        valsEmp(m) = ObtenerValorMes(dr, m)
                        If valsEmp(m) <> 0 Then empTieneValor = True
                    Next

                    ' With zeros hidden, a detail row with no movement in any month is left out
                    ' even when its branch is shown.
                    If Not incluirCeros AndAlso Not empTieneValor Then Continue For

                    Dim cEmp As New List(Of Object) From {"[+]", ctaSuc, "", nombreSuc}
                    For Each v As Decimal In valsEmp : cEmp.Add(v) : Next

                    Dim rowEmpIdx As Integer = dgvAnaliticas.Rows.Add(cEmp.ToArray())
                    With dgvAnaliticas.Rows(rowEmpIdx)
                        ' The tag carries the detail account and the uppercased branch, which
                        ' ToggleEmpleado splits on "|" to query and cache journal entries.
                        .Tag = "EMP|" & ctaSuc & "|" & sucursal
                        .Visible = False
                        .DefaultCellStyle.BackColor = _colorEmp
                        .DefaultCellStyle.Font = fontBold825
                    End With
                Next
            Next
        Next

        dgvAnaliticas.ResumeLayout()

        If dgvAnaliticas.Rows.Count > 0 Then
            dgvAnaliticas.ClearSelection()
            ' Row 0 is always a visible concept row, so scrolling to it is valid whenever rows
            ' exist.
            dgvAnaliticas.FirstDisplayedScrollingRowIndex = 0
        End If

        lblInfo.Text = "Conceptos: " & _totalConceptos & "  |  Sucursales: " & _totalSucursales & "  |  Click en sucursal para ver empleados, click en empleado para ver polizas"
    End Sub

    ' ======================================================================
    ' EXPANDIR / COLAPSAR EMPLEADOS
    ' ======================================================================
    Private Sub dgvAnaliticas_CellClick(ByVal sender As System.Object,
                                         ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAnaliticas.CellClick
        ' A negative row index is a header click.
        If e.RowIndex < 0 Then Return

        Dim selRow As DataGridViewRow = dgvAnaliticas.Rows(e.RowIndex)
        If selRow.Tag Is Nothing Then Return

        Dim tag As String = selRow.Tag.ToString()

        ' Click en fila de sucursal - expande/colapsa empleados
        If tag = "SUC" Then
            ' Clicks on concept rows and journal entry rows fall through both tests and do
            ' nothing.
            ToggleSucursal(e.RowIndex)
        End If

        ' Click en fila de empleado - expande/colapsa polizas
        If tag.StartsWith("EMP") Then
            ToggleEmpleado(e.RowIndex)
        End If
    End Sub

    Private Sub ToggleSucursal(ByVal idx As Integer)
        Dim selRow As DataGridViewRow = dgvAnaliticas.Rows(idx)
        ' The marker cell holds the state: "[-]" means expanded and "[+]" or empty means
        ' collapsed.
        Dim esExpandido As Boolean = (selRow.Cells("colTipo").Value?.ToString() = "[-]")

        dgvAnaliticas.SuspendLayout()

        ' Scans the block below the branch, which ends at the next branch or concept row.
        For i As Integer = idx + 1 To dgvAnaliticas.Rows.Count - 1
            Dim r As DataGridViewRow = dgvAnaliticas.Rows(i)
            Dim tagR As String = If(r.Tag IsNot Nothing, r.Tag.ToString(), "")

            If tagR = "SUC" OrElse tagR = "CONCEPTO" Then Exit For

            If esExpandido Then
                ' Collapsing hides both detail rows and their journal entries, and resets detail
                ' markers so they match their now-hidden entries.
                r.Visible = False
                If tagR.StartsWith("EMP") Then r.Cells("colTipo").Value = "[+]"
            Else
                ' Expanding shows only detail rows. Journal entries stay hidden, so each detail
                ' marker is reset to "[+]".
                If tagR.StartsWith("EMP") Then
                    r.Visible = True
                    r.Cells("colTipo").Value = "[+]"
                End If
            End If
        Next

        selRow.Cells("colTipo").Value = If(esExpandido, "[+]", "[-]")

        dgvAnaliticas.ResumeLayout()
        ' Refreshes the status line with the new visible row count.
        ActualizarConteo()
    End Sub

    Private Sub ToggleEmpleado(ByVal idx As Integer)
        Dim selRow As DataGridViewRow = dgvAnaliticas.Rows(idx)
        Dim tag As String = selRow.Tag.ToString()
        Dim esExpandido As Boolean = (selRow.Cells("colTipo").Value?.ToString() = "[-]")

        If Not esExpandido Then
            ' Para expandir debemos ir a la BD a sacar las polizas
            Dim tagParts() As String = tag.Split("|"c)
            ' The tag is "EMP|account|BRANCH", so index 1 is the account and index 2 is the
            ' branch.
            If tagParts.Length >= 3 Then
                Dim cuenta As String = tagParts(1)
                Dim sucursal As String = tagParts(2)
                Dim clave As String = cuenta & "|" & sucursal

                ' The first expand per account and branch inserts the entries into the grid. Later
                ' expands only show the rows already inserted. A query that returns nothing is
                ' still recorded, so it is not repeated.
                If Not _polizasCargadas.Contains(clave) Then
                    Me.Cursor = Cursors.WaitCursor
                    Application.DoEvents()
                    CargarPolizas(idx, cuenta, sucursal)
                    _polizasCargadas.Add(clave)
                    Me.Cursor = Cursors.Default
                End If
            End If

            dgvAnaliticas.SuspendLayout()
            ' Journal entry rows sit directly after their detail row, so the scan stops at the
            ' first row without a "POL" tag.
            For i As Integer = idx + 1 To dgvAnaliticas.Rows.Count - 1
                Dim r As DataGridViewRow = dgvAnaliticas.Rows(i)
                If r.Tag Is Nothing OrElse r.Tag.ToString() <> "POL" Then Exit For
                r.Visible = True
            Next
            selRow.Cells("colTipo").Value = "[-]"
            dgvAnaliticas.ResumeLayout()
        Else
            dgvAnaliticas.SuspendLayout()
            ' Collapse hides the same contiguous run of "POL" rows.
            For i As Integer = idx + 1 To dgvAnaliticas.Rows.Count - 1
                Dim r As DataGridViewRow = dgvAnaliticas.Rows(i)
                If r.Tag Is Nothing OrElse r.Tag.ToString() <> "POL" Then Exit For
                r.Visible = False
            Next
            selRow.Cells("colTipo").Value = "[+]"
            dgvAnaliticas.ResumeLayout()
        End If

        ActualizarConteo()
    End Sub

    Private Sub CargarPolizas(ByVal empRowIndex As Integer, ByVal cuenta As String, ByVal sucursal As String)
        Dim empresa As String = Trim(cboEmpresa.Text)
        Dim ejercicio As Integer = CInt(nudEjercicio.Value)
        ' The entry period range runs from the first to the last queried month. Periods are the
        ' year followed by a two-digit month, so months 5 to 7 give the year plus "05" through the
        ' year plus "07".
        Dim mesInicio As Integer = _mesesConsulta(0)
        Dim mesFin As Integer = _mesesConsulta(_mesesConsulta.Count - 1)
        Dim periodoInicio As String = ejercicio.ToString() & mesInicio.ToString("00")
        Dim periodoFin As String = ejercicio.ToString() & mesFin.ToString("00")

        ' Entries are read per detail account and branch, joined to their header for series, date
        ' and concept, and ordered by date, series and number.
        Dim selectPolizas As String =
            "SELECT p.Serie, p.Poliza, p.Fecha, p.Concepto, " &
            "pd.Debe, pd.Haber, pd.periodo " &
            "FROM PolizasDet pd " &
            "INNER JOIN Polizas p ON pd.Poliza = p.Poliza AND pd.id_empresa = p.id_empresa " &
            "WHERE pd.id_empresa = @empresa " &
            "AND pd.id_cuentactb = @cuenta " &
            "AND pd.id_sucursal = @sucursal " &
            "AND pd.periodo >= @periodoInicio " &
            "AND pd.periodo <= @periodoFin " &
            "ORDER BY p.Fecha, p.Serie, p.Poliza"

        Dim dt As New DataTable()
        Dim da As New SqlDataAdapter(selectPolizas, Glb_cnnServer)
        da.SelectCommand.Parameters.AddWithValue("@empresa", empresa)
        da.SelectCommand.Parameters.AddWithValue("@cuenta", cuenta)
        da.SelectCommand.Parameters.AddWithValue("@sucursal", sucursal)
        da.SelectCommand.Parameters.AddWithValue("@periodoInicio", periodoInicio)
        da.SelectCommand.Parameters.AddWithValue("@periodoFin", periodoFin)
        da.Fill(dt)

        ' With no entries, no rows are inserted. The caller still marks the detail row as expanded
        ' and records the key.
        If dt.Rows.Count = 0 Then Return

        dgvAnaliticas.SuspendLayout()

        Dim insertIndex As Integer = empRowIndex + 1
        Dim fontPoliza As New Font(dgvAnaliticas.Font.FontFamily, 7.75F, FontStyle.Regular)
        Dim numMeses As Integer = _mesesConsulta.Count

        For Each dr As DataRow In dt.Rows
            ' Takes the month from characters 5 and 6 of the period, which assumes a four-digit
            ' year prefix. For example, "…07" gives 7.
            Dim periodoMes As Integer = CInt(dr("periodo").ToString().Substring(4, 2))
            ' The net amount is debit minus credit, the same sign rule as the balance query.
            Dim impNeto As Decimal = CDec(dr("Debe")) - CDec(dr("Haber"))

            Dim serieStr As String = Trim(dr("Serie").ToString())
            Dim polizaStr As String = Trim(dr("Poliza").ToString())
            Dim fechaDt As Date = CDate(dr("Fecha"))
            Dim fechaStr As String = fechaDt.ToString("dd/MM/yyyy")
            Dim conceptoStr As String = Trim(dr("Concepto").ToString())

            ' In entry rows the account column shows series and number, the branch column shows
            ' the date, and the description column shows the entry concept.
            Dim columnas As New List(Of Object) From {"", serieStr & " " & polizaStr, fechaStr, conceptoStr}

            ' Rellenar con IMPORTE en la columna del mes, resto vacio
            For Each mMonth As Integer In _mesesConsulta
                ' Only the month column of the entry's own period gets the amount. The other month
                ' cells stay empty.
                columnas.Add(IIf(mMonth = periodoMes, impNeto, Nothing))
            Next

            ' Inserts each entry after the previous one so that they keep the query order below
            ' the detail row. Later rows shift down, which is harmless because nothing refers to
            ' rows by stored index.
            dgvAnaliticas.Rows.Insert(insertIndex, columnas.ToArray())

            With dgvAnaliticas.Rows(insertIndex)
                .Tag = "POL"
                .Visible = True
                .Height = 20
                .DefaultCellStyle.BackColor = _colorPol
                .DefaultCellStyle.ForeColor = Color.FromArgb(90, 90, 90)
                .DefaultCellStyle.Font = fontPoliza
            End With

            insertIndex += 1
        Next

        dgvAnaliticas.ResumeLayout()
    End Sub

    ' ======================================================================
    ' EXPANDIR / COLAPSAR TODO GRID PRINCIPAL
    ' ======================================================================
    Private Sub btnExpandirTodo_Click(ByVal sender As System.Object,
                                        ByVal e As System.EventArgs) Handles btnExpandirTodo.Click
        dgvAnaliticas.SuspendLayout()
        For Each r As DataGridViewRow In dgvAnaliticas.Rows
            If r.Tag Is Nothing Then Continue For
            Dim tag As String = r.Tag.ToString()
            ' Marks every branch as expanded and shows every detail row. Journal entry rows and
            ' detail markers keep their current state.
            If tag = "SUC" Then r.Cells("colTipo").Value = "[-]"
            If tag.StartsWith("EMP") Then r.Visible = True
        Next
        dgvAnaliticas.ResumeLayout()
        ActualizarConteo()
    End Sub

    Private Sub btnColapsarTodo_Click(ByVal sender As System.Object,
                                        ByVal e As System.EventArgs) Handles btnColapsarTodo.Click
        dgvAnaliticas.SuspendLayout()
        ' Hides every detail and journal entry row and resets all branch and detail markers to
        ' "[+]".
        dgvAnaliticas.ClearSelection()
        For Each r As DataGridViewRow In dgvAnaliticas.Rows
            If r.Tag Is Nothing Then Continue For
            Dim tag As String = r.Tag.ToString()
            If tag = "SUC" Then r.Cells("colTipo").Value = "[+]"
            If tag.StartsWith("EMP") Then
                r.Visible = False : r.Cells("colTipo").Value = "[+]"
            End If
            If tag = "POL" Then r.Visible = False
        Next
        dgvAnaliticas.ResumeLayout()

        ' Posicionar la vista al principio
        For Each r As DataGridViewRow In dgvAnaliticas.Rows
            If r.Visible Then
                dgvAnaliticas.CurrentCell = r.Cells(0)
                Exit For
            End If
        Next

        ActualizarConteo()
    End Sub

    Private Sub ActualizarConteo()
        ' Counts visible rows by walking the whole grid on every call.
        Dim visibles As Integer = 0
        For Each r As DataGridViewRow In dgvAnaliticas.Rows
            If r.Visible Then visibles += 1
        Next
        lblInfo.Text = "Conceptos: " & _totalConceptos & "  |  Sucursales: " & _totalSucursales & "  |  Filas visibles: " & visibles
    End Sub

    ' ======================================================================
    ' EXPORTAR A EXCEL
    ' ======================================================================
    Private Sub btnExportarExcel_Click(ByVal sender As System.Object,
                                        ByVal e As System.EventArgs) Handles btnExportarExcel.Click
        IniciarExportacion(NIVEL_SUCURSAL)
    End Sub

    Private Sub btnExportarEmpleado_Click(ByVal sender As System.Object,
                                            ByVal e As System.EventArgs) Handles btnExportarEmpleado.Click
        IniciarExportacion(NIVEL_EMPLEADO)
    End Sub

    Private Sub btnExportarPoliza_Click(ByVal sender As System.Object,
                                        ByVal e As System.EventArgs) Handles btnExportarPoliza.Click
        IniciarExportacion(NIVEL_POLIZA)
    End Sub

    Private Sub IniciarExportacion(ByVal nivel As Integer)
        ' Export works from the last search result, so it needs a search for the current month.
        If _dtResultado Is Nothing OrElse _dtResultado.Rows.Count = 0 Then
            MsgBox("No hay datos para exportar.", vbInformation)
            Return
        End If

        Dim nivelTexto As String = ObtenerNombreNivel(nivel)
        If MsgBox("Exportar analiticas a Excel a nivel " & nivelTexto & "?", vbQuestion + vbYesNo, "Exportar") = MsgBoxResult.No Then Return

        Me.Cursor = Cursors.WaitCursor
        lblInfo.Text = "Exportando a Excel (" & nivelTexto & ")..."
        Application.DoEvents()

        Try
            ' ExportarExcel rethrows after closing Excel, so failures reach this handler and are
            ' reported.
            ExportarExcel(nivel)
            lblInfo.Text = "Exportacion completada."
        Catch ex As Exception
            MsgBox("Error al exportar: " & ex.Message, MsgBoxStyle.Critical)
            lblInfo.Text = "Error en exportacion."
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Function ObtenerNombreNivel(ByVal nivel As Integer) As String
        ' Any value other than the employee and journal levels is reported as the branch level.
        Select Case nivel
            Case NIVEL_EMPLEADO : Return "EMPLEADO"
            Case NIVEL_POLIZA : Return "POLIZA"
            Case Else : Return "SUCURSAL"
        End Select
    End Function

    Private Function CargarPolizasGlobal() As Dictionary(Of String, List(Of DataRow))
        Dim polMap As New Dictionary(Of String, List(Of DataRow))()
        Dim empresa As String = Trim(cboEmpresa.Text)
        Dim ejercicio As Integer = CInt(nudEjercicio.Value)
        ' Uses the same period range as CargarPolizas, but queries every account and branch in a
        ' single round trip.
        Dim mesInicio As Integer = _mesesConsulta(0)
        Dim mesFin As Integer = _mesesConsulta(_mesesConsulta.Count - 1)
        Dim periodoInicio As String = ejercicio.ToString() & mesInicio.ToString("00")
        Dim periodoFin As String = ejercicio.ToString() & mesFin.ToString("00")

        ' Reuses the expense type filter by swapping the catalogue alias c for the entry detail
        ' alias pd.
        Dim filtroTipoPol = ObtenerFiltroTipoSQL(cboTipoGasto.SelectedIndex).Replace("c.id_cuentactb", "pd.id_cuentactb")

        Dim selectPolizasGlobal As String =
            "SELECT pd.id_cuentactb, pd.id_sucursal, p.Serie, p.Poliza, p.Fecha, p.Concepto, " &
            "pd.Debe, pd.Haber, pd.periodo " &
            "FROM PolizasDet pd " &
            "INNER JOIN Polizas p ON pd.Poliza = p.Poliza AND pd.id_empresa = p.id_empresa " &
            "WHERE pd.id_empresa = @empresa " &
            "AND pd.periodo >= @periodoInicio " &
            "AND pd.periodo <= @periodoFin " &
            filtroTipoPol & " " &
            "ORDER BY pd.id_cuentactb, pd.id_sucursal, p.Fecha, p.Serie, p.Poliza"

        Dim dtPol As New DataTable()
        Dim da As New SqlDataAdapter(selectPolizasGlobal, Glb_cnnServer)
        da.SelectCommand.Parameters.AddWithValue("@empresa", empresa)
        da.SelectCommand.Parameters.AddWithValue("@periodoInicio", periodoInicio)
        da.SelectCommand.Parameters.AddWithValue("@periodoFin", periodoFin)
        da.Fill(dtPol)

        For Each row As DataRow In dtPol.Rows
            ' The key is account plus uppercased branch, the same shape ExportarExcel builds from
            ' the detail account and the sorted branch key. Each list keeps the query order by
            ' date, series and number.
            Dim ctaKey As String = Trim(row("id_cuentactb").ToString()) & "|" & Trim(row("id_sucursal").ToString()).ToUpper()
            If Not polMap.ContainsKey(ctaKey) Then
                polMap(ctaKey) = New List(Of DataRow)()
            End If
            polMap(ctaKey).Add(row)
        Next

        Return polMap
    End Function

    Private Sub ExportarExcel(ByVal nivel As Integer)
        Dim empresa As String = Trim(cboEmpresa.Text)
        Dim ejercicio As Integer = CInt(nudEjercicio.Value)
        Dim mesSel As Integer = cboMes.SelectedIndex + 1

        Dim numMeses As Integer = _mesesConsulta.Count
        ' Columnas: fijas + meses + OBSERVACIONES; el indice final guarda la marca de fila
        Dim numCols As Integer = 4 + numMeses + 1
        Dim lastColIdx As Integer = numCols

        ' Uses the real last day of the selected month, so February gives 28 or 29 depending on
        ' the year.
        Dim periodoLabel As String = "AL " & DateTime.DaysInMonth(ejercicio, mesSel) & " DE " & _mesNombres(mesSel - 1) & " DE " & ejercicio

        ' Cargar polizas en memoria solo si nivel 3
        Dim polMap As Dictionary(Of String, List(Of DataRow)) = Nothing
        ' Journal entries are loaded only for the deepest level.
        If nivel >= NIVEL_POLIZA Then polMap = CargarPolizasGlobal()

        ' Jerarquia en memoria
        Dim jerarquia As New Dictionary(Of String, Dictionary(Of String, Dictionary(Of String, List(Of DataRow))))

        For Each row As DataRow In _dtResultado.Rows
            Dim cuenta As String = Trim(row("id_cuentactb").ToString())
            Dim tipoGasto As String = ObtenerCategoria(cuenta)
            Dim cuentaPadre As String = ObtenerCuentaPadre(cuenta)
            Dim sucursal As String = Trim(row("id_sucursal").ToString()).ToUpper()

            If Not jerarquia.ContainsKey(tipoGasto) Then
                jerarquia(tipoGasto) = New Dictionary(Of String, Dictionary(Of String, List(Of DataRow)))()
            End If
            If Not jerarquia(tipoGasto).ContainsKey(cuentaPadre) Then
                jerarquia(tipoGasto)(cuentaPadre) = New Dictionary(Of String, List(Of DataRow))()
            End If
            If Not jerarquia(tipoGasto)(cuentaPadre).ContainsKey(sucursal) Then
                jerarquia(tipoGasto)(cuentaPadre)(sucursal) = New List(Of DataRow)()
            End If
            jerarquia(tipoGasto)(cuentaPadre)(sucursal).Add(row)
        Next

        Dim objApp As Excel.Application = New Excel.Application()
        Try
        objApp.ScreenUpdating = False
        objApp.DisplayAlerts = False
        ' A new workbook comes with some default sheets. They are reused in order before any sheet
        ' is added.
        Dim objLibro As Excel.Workbook = objApp.Workbooks.Add()

        ' Sheets are written in this fixed order, and categories with no rows are skipped. Every
        ' searched row matches one of these four prefixes, so at least one sheet is produced.
        Dim ordenTiposGasto() As String = {"VENTAS", "ADMON", "OPERACION FIJOS", "OP. PERSONAL"}
        Dim indiceHoja As Integer = 0

        For Each tipoGasto As String In ordenTiposGasto

            If jerarquia.ContainsKey(tipoGasto) Then

                Dim tituloTipo As String = If(_categoriaTitulos.ContainsKey(tipoGasto), _categoriaTitulos(tipoGasto), tipoGasto)
                Dim cuentasMapa As Dictionary(Of String, Dictionary(Of String, List(Of DataRow))) = jerarquia(tipoGasto)

                ' Ordenar cuentas padre
                Dim cuentasOrdenadas As List(Of String) = cuentasMapa.Keys.OrderBy(Function(k) k).ToList()

                ' Crear buffer
                Dim filasBuffer As New List(Of Object())

                ' The first five buffer rows become sheet rows 1 to 5: company, title, period,
                ' blank, and headers. Data starts at row 6, which the formatting below relies on.
                filasBuffer.Add(NuevaFila(lastColIdx, 0, empresa))
                filasBuffer.Add(NuevaFila(lastColIdx, 0, tituloTipo))
                filasBuffer.Add(NuevaFila(lastColIdx, 0, periodoLabel))
                filasBuffer.Add(NuevaFila(lastColIdx, -1, Nothing))

                ' Encabezados
                Dim headerArr = NuevaFila(lastColIdx, -1, Nothing)
                headerArr(0) = "CONCEPTO"
                headerArr(1) = "CUENTA"
                headerArr(2) = "SUCURSAL"
                headerArr(3) = "DESCRIPCION"

                For mi As Integer = 0 To numMeses - 1
                    headerArr(4 + mi) = _mesNombres(_mesesConsulta(mi) - 1)
                Next

                headerArr(4 + numMeses) = "OBSERVACIONES"
                filasBuffer.Add(headerArr)

                For Each cuentaKey As String In cuentasOrdenadas
                    Dim nombreCta As String = If(_nombresPadre IsNot Nothing AndAlso _nombresPadre.ContainsKey(cuentaKey),
                                                  _nombresPadre(cuentaKey), cuentaKey)
                    Dim sucursalesMapa As Dictionary(Of String, List(Of DataRow)) = cuentasMapa(cuentaKey)

                    Dim sucOrd As List(Of String) = sucursalesMapa.Keys.OrderBy(Function(s) s).ToList()

                    Dim totConceptoMes(numMeses - 1) As Decimal

                    For Each sk As String In sucOrd
                        For Each dr As DataRow In sucursalesMapa(sk)
                            For mi As Integer = 0 To numMeses - 1
                                totConceptoMes(mi) += ObtenerValorMes(dr, mi)
                            Next
                        Next
                    Next

                    ' Grabar Concepto (nivel 0)
                    Dim filaConceptoArr As Object() = NuevaFila(lastColIdx, -1, Nothing)
                    filaConceptoArr(1) = cuentaKey
                    filaConceptoArr(3) = nombreCta
                    For mi As Integer = 0 To numMeses - 1
                        filaConceptoArr(4 + mi) = totConceptoMes(mi)
                    Next
                    filaConceptoArr(lastColIdx) = "C"
                    filasBuffer.Add(filaConceptoArr)

                    For Each sk As String In sucOrd
                        Dim listaRows As List(Of DataRow) = sucursalesMapa(sk)
                        Dim totSuc(numMeses - 1) As Decimal
                        For Each dr As DataRow In listaRows
                            For mi As Integer = 0 To numMeses - 1
                                totSuc(mi) += ObtenerValorMes(dr, mi)
                            Next
                        Next

                        Dim filaSucArr As Object() = NuevaFila(lastColIdx, -1, Nothing)
                        filaSucArr(2) = sk
                        For mi As Integer = 0 To numMeses - 1
                            filaSucArr(4 + mi) = totSuc(mi)
                        Next
                        filaSucArr(lastColIdx) = "S"
                        filasBuffer.Add(filaSucArr)

                        If nivel >= NIVEL_EMPLEADO Then
                            For Each dr As DataRow In listaRows
                                Dim ctaEmp As String = Trim(dr("id_cuentactb").ToString())
                                ' A source row posted to the parent account itself gets no detail
                                ' row, but its journal entries are still listed under the branch.
                                If ctaEmp <> cuentaKey Then
                                    Dim nmEmp As String = Trim(dr("Nombre").ToString())
                                    Dim filaEmpArr As Object() = NuevaFila(lastColIdx, -1, Nothing)
                                    filaEmpArr(1) = ctaEmp
                                    filaEmpArr(3) = nmEmp
                                    For mi As Integer = 0 To numMeses - 1
                                        filaEmpArr(4 + mi) = ObtenerValorMes(dr, mi)
                                    Next
                                    filaEmpArr(lastColIdx) = "E"
                                    filasBuffer.Add(filaEmpArr)
                                End If

                                ' Each detail account's journal entries follow its row, or follow
                                ' the branch row for the parent account itself.
                                If nivel >= NIVEL_POLIZA AndAlso polMap IsNot Nothing Then
                                    Dim polKey As String = ctaEmp & "|" & sk
                                    If polMap.ContainsKey(polKey) Then
                                        For Each polRow As DataRow In polMap(polKey)
                                            filasBuffer.Add(NuevaFilaPoliza(lastColIdx, polRow))
                                        Next
                                    End If
                                End If
                            Next
                        End If
                    Next

                    ' Salto de cuenta
                    filasBuffer.Add(NuevaFila(lastColIdx, -1, Nothing))
                Next

                ' Exportar buffer
                Dim totalFilas As Integer = filasBuffer.Count
                Dim totalCols As Integer = lastColIdx + 1
                ' Copies the jagged buffer into a two-dimensional array so the whole sheet is
                ' written with one Range.Value assignment.
                Dim datos As Object(,) = New Object(totalFilas - 1, lastColIdx) {}
                For r As Integer = 0 To totalFilas - 1
                    Dim filaData As Object() = filasBuffer(r)
                    For c As Integer = 0 To lastColIdx
                        datos(r, c) = filaData(c)
                    Next
                Next

                Dim objHoja As Excel.Worksheet
                ' Sheet collections in Excel are 1-based, hence indiceHoja + 1. Extra sheets are
                ' added after the last one.
                If indiceHoja < objLibro.Worksheets.Count Then
                    objHoja = CType(objLibro.Worksheets(indiceHoja + 1), Excel.Worksheet)
                Else
                    objHoja = CType(objLibro.Worksheets.Add(After:=objLibro.Worksheets(objLibro.Worksheets.Count)), Excel.Worksheet)
                End If
                objHoja.Name = tipoGasto
                indiceHoja += 1

                With objHoja
                    With .Range(.Cells(1, 1), .Cells(totalFilas, totalCols))
                        .Value = datos
                        .Font.Name = "Calibri"
                        .Font.Size = 10
                    End With

                    ' Title rows are merged only up to the observations column, so the hidden
                    ' marker column is left out.
                    With .Range(.Cells(1, 1), .Cells(1, lastColIdx))
                        .Merge()
                        .Font.Size = 14
                        .Font.Bold = True
                    End With
                    With .Range(.Cells(2, 1), .Cells(2, lastColIdx))
                        .Merge()
                        .Font.Size = 12
                        .Font.Bold = True
                        .Font.Color = RGB(168, 25, 25)
                    End With
                    With .Range(.Cells(3, 1), .Cells(3, lastColIdx))
                        .Merge()
                        .Font.Color = RGB(100, 100, 100)
                    End With

                    With .Range(.Cells(5, 1), .Cells(5, lastColIdx))
                        .Font.Bold = True
                        .Font.Color = RGB(255, 255, 255)
                        .Interior.Color = RGB(168, 25, 25)
                        .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
                    End With

                    ' Gives the letter of the marker column. With one to three months there are 7
                    ' to 9 columns, so G to I.
                    Dim letraCol As Char = Chr(64 + totalCols)
                    .Activate()
                    ' Selecting A6 first makes the relative row 6 in each condition formula
                    ' resolve against the first data row. Each row then tests its own marker cell.
                    .Cells(6, 1).Select()
                    With .Range(.Cells(6, 1), .Cells(totalFilas, lastColIdx))
                        With CType(.FormatConditions.Add(Microsoft.Office.Interop.Excel.XlFormatConditionType.xlExpression, , "=$" & letraCol & "6=""C"""), Excel.FormatCondition)
                            .Font.Bold = True
                            .Font.Color = RGB(255, 255, 255)
                            .Interior.Color = RGB(120, 27, 27) ' #781B1B
                        End With
                        With CType(.FormatConditions.Add(Microsoft.Office.Interop.Excel.XlFormatConditionType.xlExpression, , "=$" & letraCol & "6=""S"""), Excel.FormatCondition)
                            .Font.Bold = True
                            .Font.Color = RGB(55, 90, 127)   ' 375A7F
                            .Interior.Color = RGB(235, 240, 246)
                        End With
                        With CType(.FormatConditions.Add(Microsoft.Office.Interop.Excel.XlFormatConditionType.xlExpression, , "=$" & letraCol & "6=""E"""), Excel.FormatCondition)
                            .Font.Color = RGB(0, 0, 0) ' Fuente negra
                            .Interior.Color = RGB(220, 230, 241) ' #DCE6F1
                        End With
                        With CType(.FormatConditions.Add(Microsoft.Office.Interop.Excel.XlFormatConditionType.xlExpression, , "=$" & letraCol & "6=""P"""), Excel.FormatCondition)
                            .Font.Color = RGB(90, 90, 90)
                            .Font.Italic = True
                            .Interior.Color = RGB(248, 248, 242)
                        End With
                    End With

                    ' The marker column stays in the sheet for the conditional formatting but is
                    ' hidden from view.
                    .Columns(totalCols).Hidden = True
                    ' Month columns are columns 5 to 4 + numMeses in 1-based Excel numbering.
                    For c As Integer = 5 To 4 + numMeses
                        .Columns(c).NumberFormat = "#,##0.00"
                        .Columns(c).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
                    Next
                    .Columns(1).ColumnWidth = 10
                    .Columns(2).ColumnWidth = 22
                    .Columns(3).ColumnWidth = 18
                    .Columns(4).ColumnWidth = 38
                    For c As Integer = 5 To 4 + numMeses
                        .Columns(c).ColumnWidth = 16
                    Next
                    .Columns(4 + numMeses + 1).ColumnWidth = 35

                    .Activate()
                    .Cells(6, 1).Select()
                    ' Freezing at A6 keeps the title and header rows visible while scrolling.
                    objApp.ActiveWindow.FreezePanes = True
                End With
            End If

        Next

        ' Deletes the unused default sheets beyond the last written category.
        While objLibro.Worksheets.Count > indiceHoja
            CType(objLibro.Worksheets(objLibro.Worksheets.Count), Excel.Worksheet).Delete()
        End While

        CType(objLibro.Worksheets(1), Excel.Worksheet).Activate()
        objApp.ScreenUpdating = True
        ' On success the workbook is left open for the user, and the Excel instance is not
        ' released here.
        objApp.Visible = True
        Catch
            ' On failure the hidden Excel instance is closed and its COM reference released. The
            ' exception is then rethrown to IniciarExportacion.
            objApp.DisplayAlerts = False
            objApp.Quit()
            If Marshal.IsComObject(objApp) Then Marshal.ReleaseComObject(objApp)
            Throw
        End Try
    End Sub

    ' ======================================================================
    ' HELPERS PARA EXPORTACION EXCEL
    ' ======================================================================
    Private Function NuevaFila(ByVal numCols As Integer, ByVal colTexto As Integer, ByVal textoInicial As Object) As Object()
        ' The array has numCols + 1 cells. A colTexto of -1 yields a fully empty row, used for
        ' blank rows and as the starting array for data rows.
        Dim arr(numCols) As Object
        If colTexto >= 0 Then arr(colTexto) = textoInicial
        Return arr
    End Function

    Private Function NuevaFilaPoliza(ByVal numCols As Integer, ByVal polRow As DataRow) As Object()
        Dim numMeses As Integer = _mesesConsulta.Count
        ' Uses the same cell layout as the grid's journal entry rows: series and number, date,
        ' concept, then the amount in its month column.
        Dim arr(numCols) As Object

        Dim periodoMes As Integer = CInt(polRow("periodo").ToString().Substring(4, 2))
        Dim impNeto As Decimal = CDec(polRow("Debe")) - CDec(polRow("Haber"))

        Dim serieStr As String = Trim(polRow("Serie").ToString())
        Dim polisStr As String = Trim(polRow("Poliza").ToString())
        Dim fechaDt As Date = CDate(polRow("Fecha"))
        Dim fechaStr As String = fechaDt.ToString("dd/MM/yyyy")
        Dim conceptoStr As String = Trim(polRow("Concepto").ToString())

        arr(1) = Trim(serieStr & " " & polisStr)
        arr(2) = fechaStr
        arr(3) = conceptoStr

        ' An entry whose month is not among the queried months gets no amount.
        Dim idxMes As Integer = _mesesConsulta.IndexOf(periodoMes)
        If idxMes >= 0 Then arr(4 + idxMes) = impNeto

        ' The "P" marker selects the italic grey conditional format.
        arr(numCols) = "P"
        Return arr
    End Function

    ' ======================================================================
    ' SALIR
    ' ======================================================================
    Private Sub btnSalir_Click(ByVal sender As System.Object,
                                ByVal e As System.EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    ' ======================================================================
    ' CUANDO CAMBIA EL MES - LIMPIAR GRID
    ' ======================================================================
    Private Sub cboMes_SelectedIndexChanged(ByVal sender As System.Object,
                                              ByVal e As System.EventArgs) Handles cboMes.SelectedIndexChanged
        ' A new month changes the month columns, so the result, the entry cache and the counters
        ' are discarded. A new search is then needed before viewing or exporting.
        _dtResultado = Nothing
        _polizasCargadas.Clear()
        _totalConceptos = 0
        _totalSucursales = 0
        dgvAnaliticas.Rows.Clear()
        dgvAnaliticas.Columns.Clear()
    End Sub

End Class
