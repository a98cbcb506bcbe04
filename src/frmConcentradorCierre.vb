''' <summary>
''' Lets a user pick a stored month-end snapshot, a company and a report sheet, then runs a SQL
''' query against the snapshot tables for that choice and shows the result in a grid, or writes
''' every sheet to one Excel workbook. All database work uses the shared Conexiones.Glb_cnnServer
''' connection, which AbrirConexion opens on demand and which nothing here closes. DatosSnapshot
''' turns the selected snapshot id into its fiscal year, period and cutoff date. ArmarSql and its
''' three helper builders turn those values into the query text for one sheet. Generating a new
''' snapshot recalculates ledger balances for both companies, captures the snapshot, and then
''' reloads the snapshot list.
''' </summary>
Public Class frmConcentradorCierre

    Private Sub frmConcentradorCierre_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            cboEmpresa.Items.Clear()
            cboEmpresa.Items.Add("EAGLE")
            cboEmpresa.Items.Add("LINCOLN")
            cboEmpresa.SelectedIndex = 0

            ' Each entry must match a Case label in ArmarSql, compared upper-cased.
            ' btnExportarTodo_Click turns every entry into one worksheet, so this list also sets
            ' the workbook's sheets and their order.
            cboHoja.Items.Clear()
            cboHoja.Items.AddRange(New String() {"EXIST", "KARDEX", "ART TRANS",
                                                 "INV FIS", "AUX", "BALANZA", "SDO CLIENT",
                                                 "ANT SDOS", "FACT DIA DET"})
            ' Index 4 is "AUX" (0 EXIST, 1 KARDEX, 2 ART TRANS, 3 INV FIS), so the auxiliary
            ' ledger is the default sheet.
            cboHoja.SelectedIndex = 4

            ' Any failure while loading the snapshot list, such as the connection failing to open,
            ' is caught below and shown, and the form stays open.
            CargarSnapshots()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Concentrador de Cierre")
        End Try
    End Sub

    ' Abre la conexion global si no esta ya abierta
    Private Sub AbrirConexion()
        ' Checked before every query so repeated calls reuse the one shared connection; calling
        ' Open on an already open SqlConnection throws.
        If Conexiones.Glb_cnnServer.State <> ConnectionState.Open Then
            Conexiones.Glb_cnnServer.Open()
        End If
    End Sub

    ' Helper: ejecuta un query y regresa un DataTable
    Private Function EjecutaTabla(Sql As String) As DataTable
        ' Runs the text as given, with no parameters, using a five-minute timeout (300 s). The
        ' command and adapter are disposed, but the connection stays open for the next call. Fill
        ' loads the first result set the batch returns.
        Dim dt As New DataTable
        AbrirConexion()
        Using cmd As New SqlClient.SqlCommand(Sql, Conexiones.Glb_cnnServer)
            cmd.CommandTimeout = 300
            Using da As New SqlClient.SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        End Using
        Return dt
    End Function

    Private Sub CargarSnapshots()
        ' Builds one display string per snapshot in SQL: id, type, year, period and cutoff in
        ' style 120 (yyyy-mm-dd hh:mi:ss). The list is ordered by id descending, so the highest id
        ' comes first. The combo shows texto, but SelectedValue yields id_snapshot, which
        ' DatosSnapshot and the button handlers read.
        Dim dt = EjecutaTabla("SELECT id_snapshot, " &
            " CONVERT(varchar,id_snapshot) + ' - ' + RTRIM(tipo) + ' - ejercicio ' + CONVERT(varchar,ejercicio) + " &
            "' periodo ' + CONVERT(varchar,periodo) + ' - ' + CONVERT(varchar,fecha_corte,120) AS texto " &
            " FROM zz_snap_cierre_cab ORDER BY id_snapshot DESC")
        cboSnapshot.DataSource = dt
        cboSnapshot.DisplayMember = "texto"
        cboSnapshot.ValueMember = "id_snapshot"
    End Sub

    ' -------- Generar snapshot manual (recalcula saldos reales + snapshot) --------
    Private Sub btnGenerarSnapshot_Click(sender As Object, e As EventArgs) Handles btnGenerarSnapshot.Click
        ' Any runtime error below, from a failed conversion to a stored procedure exception, jumps
        ' to fallo, which restores the progress bar, cursor and label before reporting.
        On Error GoTo fallo
        Dim hoy = Date.Today
        Dim primerDiaMesActual = New Date(hoy.Year, hoy.Month, 1)
        ' Defaults to the last day of the previous month; in January this rolls back to December
        ' of the previous year, so the year and month defaults shift together.
        Dim mesCierreDefault = primerDiaMesActual.AddDays(-1)   ' ultimo dia del mes anterior

        Dim sEj = InputBox("Ejercicio del cierre a capturar:", "Generar Snapshot", mesCierreDefault.Year.ToString)
        ' InputBox returns an empty string when cancelled, so cancelling or leaving the entry
        ' blank ends the handler before it touches the database.
        If Trim(sEj) = "" Then Exit Sub
        Dim sPer = InputBox("Periodo (mes) del cierre a capturar:", "Generar Snapshot", mesCierreDefault.Month.ToString)
        If Trim(sPer) = "" Then Exit Sub

        If Not IsNumeric(sEj) OrElse Not IsNumeric(sPer) Then
            MsgBox("Ejercicio y periodo deben ser numericos.", vbExclamation, "Generar Snapshot") : Exit Sub
        End If
        ' IsNumeric accepts decimals and CInt rounds them, so an entry of 3.7 becomes period 4. A
        ' value too large for an Integer raises an error that lands in fallo.
        Dim ej = CInt(sEj), per = CInt(sPer)

        If MsgBox("Se RECALCULARAN saldos (EAGLE + LINCOLN) y se capturara un snapshot MANUAL del ejercicio " & ej & " periodo " & per & "." & vbCrLf &
                  "Toma la EXISTENCIA ACTUAL en este momento. Puede tardar 1-2 minutos. ¿Continuar?",
                  vbYesNo + vbQuestion, "Generar Snapshot") = vbNo Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        pbCarga.Visible = True : pbCarga.Style = ProgressBarStyle.Marquee : pbCarga.Refresh()
        lblInfo.Text = "Generando snapshot... recalculando saldos" : lblInfo.Refresh()
        ' Opened here because the commands below use the shared connection directly instead of
        ' going through EjecutaTabla.
        AbrirConexion()

        ' 1) Recalcular saldos reales por empresa (del mes 1 al periodo indicado)
        For Each emp As String In New String() {"EAGLE", "LINCOLN"}
            ' Companies are recalculated in turn, each from month 1 through the chosen period,
            ' with a 20-minute timeout (1200 s). The year is sent as a four-character string and
            ' the months as integers, matching the declared parameter types.
            Using cmd As New SqlClient.SqlCommand("SP_Reproceso_ra_SALDOSCTB", Conexiones.Glb_cnnServer)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandTimeout = 1200
                cmd.Parameters.Add("@EMPRESA", SqlDbType.NVarChar, 25).Value = emp
                cmd.Parameters.Add("@EJERCICIO", SqlDbType.NVarChar, 4).Value = ej.ToString
                cmd.Parameters.Add("@MES_INICIO", SqlDbType.Int).Value = 1
                cmd.Parameters.Add("@MES_FIN", SqlDbType.Int).Value = per
                cmd.Parameters.Add("@Id_Usuario", SqlDbType.NVarChar, 20).Value = Glb_Usuario.ToString.Trim
                ' The procedure reports failure through the @iError and @msg output parameters,
                ' which can only be read after ExecuteNonQuery returns.
                Dim iErr = cmd.Parameters.Add("@iError", SqlDbType.Decimal) : iErr.Direction = ParameterDirection.Output
                Dim sMsg = cmd.Parameters.Add("@msg", SqlDbType.NVarChar, 4000) : sMsg.Direction = ParameterDirection.Output
                cmd.ExecuteNonQuery()
                ' A null or zero @iError counts as success. Any other value ends the whole run
                ' before the next company or the capture step, so no snapshot is taken after a
                ' failed recalculation.
                If iErr.Value IsNot Nothing AndAlso Not IsDBNull(iErr.Value) AndAlso CDec(iErr.Value) <> 0 Then
                    pbCarga.Visible = False : Me.Cursor = Cursors.Default : lblInfo.Text = ""
                    MsgBox("El recalculo de saldos de " & emp & " fallo: " & Convert.ToString(sMsg.Value) & vbCrLf & "NO se capturo el snapshot.", vbCritical, "Generar Snapshot")
                    Exit Sub
                End If
            End Using
        Next

        ' 2) Capturar el snapshot (la existencia se toma AHORA)
        lblInfo.Text = "Generando snapshot... capturando" : lblInfo.Refresh()
        Dim idSnapNuevo As Integer = 0
        ' Reached only after both recalculations succeed. The procedure is told the type is MANUAL
        ' and returns the new id through @id_snapshot.
        Using cmd As New SqlClient.SqlCommand("zz_snap_capturar", Conexiones.Glb_cnnServer)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1200
            cmd.Parameters.Add("@ejercicio", SqlDbType.Int).Value = ej
            cmd.Parameters.Add("@periodo", SqlDbType.Int).Value = per
            cmd.Parameters.Add("@tipo", SqlDbType.NVarChar, 20).Value = "MANUAL"
            cmd.Parameters.Add("@comentario", SqlDbType.NVarChar, 200).Value = "Manual desde concentrador (" & Glb_Usuario.ToString.Trim & ")"
            cmd.Parameters.Add("@id_usuario", SqlDbType.NVarChar, 20).Value = Glb_Usuario.ToString.Trim
            Dim pSnap = cmd.Parameters.Add("@id_snapshot", SqlDbType.Int) : pSnap.Direction = ParameterDirection.Output
            cmd.ExecuteNonQuery()
            ' If the procedure leaves the output null, idSnapNuevo stays 0 and the message below
            ' reports snapshot 0.
            If pSnap.Value IsNot Nothing AndAlso Not IsDBNull(pSnap.Value) Then idSnapNuevo = CInt(pSnap.Value)
        End Using

        pbCarga.Visible = False : lblInfo.Text = "" : Me.Cursor = Cursors.Default
        ' Rebinding the list makes the new snapshot selectable right away.
        CargarSnapshots()
        MsgBox("Snapshot MANUAL " & idSnapNuevo & " generado (ejercicio " & ej & " periodo " & per & ")." & vbCrLf &
               "Ya puedes consultarlo/exportarlo con los demas reportes.", vbInformation, "Generar Snapshot")
        ' Leaves before the handler block so a successful run does not fall into fallo.
        Exit Sub
fallo:
        pbCarga.Visible = False : Me.Cursor = Cursors.Default : lblInfo.Text = ""
        MsgBox("Error al generar snapshot: " & Err.Description, vbCritical, "Generar Snapshot")
    End Sub

    Private Sub DatosSnapshot(ByRef idSnap As Integer, ByRef ejercicio As Integer, ByRef periodo As Integer, ByRef fcorte As String)
        ' SelectedValue is the id_snapshot of the bound row; the matching header row is then read
        ' back from the same table.
        idSnap = CInt(cboSnapshot.SelectedValue)
        Dim dt = EjecutaTabla("SELECT ejercicio, periodo, CONVERT(varchar,fecha_corte,112) fc " &
                              "FROM zz_snap_cierre_cab WHERE id_snapshot=" & idSnap)
        ' An id with no header row leaves the table empty, so Rows(0) throws; both callers catch
        ' this in their own Try blocks.
        ejercicio = CInt(dt.Rows(0)("ejercicio"))
        periodo = CInt(dt.Rows(0)("periodo"))
        ' Style 112 gives the cutoff as an eight-digit yyyymmdd string, the form that ArmarSql and
        ' the SQL helpers pass as date literals or append a time to.
        fcorte = dt.Rows(0)("fc").ToString
    End Sub

    Private Sub btnConsultar_Click(sender As Object, e As EventArgs) Handles btnConsultar.Click
        ' With an empty snapshot table nothing is selected, so the handler does nothing.
        If cboSnapshot.SelectedValue Is Nothing Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim idSnap As Integer, ej As Integer, per As Integer, fcorte As String = ""
            DatosSnapshot(idSnap, ej, per, fcorte)

            Dim emp As String = cboEmpresa.Text.Trim
            Dim hoja As String = cboHoja.Text.Trim

            ' The range starts on the first day of the snapshot's period in yyyymmdd form: period
            ' 3 is padded to "03", giving the year followed by "0301". The range ends on the
            ' snapshot's own cutoff date.
            Dim sFini As String = ej.ToString & per.ToString("00") & "01"
            Dim sFfin As String = fcorte

            Dim sql As String = ArmarSql(hoja, idSnap, emp, ej, per, sFini, sFfin, fcorte)
            Dim dt = EjecutaTabla(sql)
            ' Columns are regenerated from whatever the chosen sheet's query returns, since each
            ' sheet has a different shape.
            Grid.AutoGenerateColumns = True
            Grid.DataSource = dt
            lblInfo.Text = "Snapshot " & idSnap & " | " & emp & " | " & hoja & " | " & dt.Rows.Count & " renglones"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Consultar")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ' -------- Constructor de SQL por hoja --------
    Private Function ArmarSql(hoja As String, idSnap As Integer, emp As String, ej As Integer, per As Integer,
                              fini As String, ffin As String, fcorte As String) As String
        ' Prefixed to every query so date strings passed as literals are read as year-month-day,
        ' whatever the session language.
        Dim set_top As String = "SET DATEFORMAT ymd; "
        ' Doubles any single quote so the company text stays inside the quoted SQL literals it is
        ' pasted into.
        emp = Replace(emp, "'", "''")
        ' Sheet names are compared upper-cased; an unrecognised name yields a one-row notice query
        ' instead of an error.
        Select Case UCase(hoja)
            Case "AUX"
                ' Auxiliar de las cuentas 1106 y 1107 en una sola tabla, sin los renglones de orden 3 y 4
                Dim cols As String = "orden nvarchar(10),id_cuentactb nvarchar(50),nombre nvarchar(200)," &
                  "cuentactb nvarchar(50),Sucursal nvarchar(50),Fecha nvarchar(50),Serie nvarchar(50)," &
                  "Numero nvarchar(50),Referencia nvarchar(200),Concepto nvarchar(200)," &
                  "SaldoInicial nvarchar(50),Debe nvarchar(50),Haber nvarchar(50),SaldoActual nvarchar(50)," &
                  "Poliza nvarchar(50),Renglon int"
                ' Shared start of the procedure call. Each INSERT below appends a from/to account
                ' pair, so the procedure runs once for 1106 and once for 1107, with 'TODAS' passed
                ' as-is.
                Dim ex As String = "dbo.CONTA_SP_AUX_CONTABLE_SNAP " & idSnap & ",'" & emp & "','TODAS','" & fini & "','" & ffin & "',"
                ' INSERT ... EXEC maps the procedure's result columns into @tAux by position, so
                ' the column list above must keep the procedure's column count and order. The
                ' final SELECT produces the batch's only result set, and that is what EjecutaTabla
                ' fills.
                Return set_top & "DECLARE @tAux TABLE(" & cols & "); " &
                  "INSERT INTO @tAux EXEC " & ex & "'1106','1106'; " &
                  "INSERT INTO @tAux EXEC " & ex & "'1107','1107'; " &
                  "SELECT id_cuentactb Cuenta,nombre Nombre,Sucursal,Fecha,Serie,Numero,Referencia,Concepto," &
                  "SaldoInicial [Saldo Inicial],Debe,Haber,SaldoActual [Saldo Actual],Poliza FROM @tAux " &
                  "WHERE orden<>'3' AND orden<>'4' ORDER BY id_cuentactb,Renglon"
            Case "KARDEX"
                ' Passes the period's first day and the cutoff as dates, two literal '0'
                ' arguments, and the company last.
                Return set_top & "EXEC dbo.RPT_SP_KARDEX_SNAP " & idSnap & ",'" & fini & "','" & ffin & "','0','0','" & emp & "'"
            Case "ART TRANS"
                ' Style 103 renders the movement date as dd/mm/yyyy text, so the column sorts and
                ' exports as text, not as a date.
                Return set_top & "SELECT id_empresa,Movimiento,CONVERT(varchar,fecha,103) Fecha,SucOrigen [Sucursal Origen]," &
                  "SucDestino [Sucursal Destino],TipoMovimiento [Tipo Movimiento],FolioAlmacen [Folio Almacen]," &
                  "articulo Articulo,Nombre,Cantidad,unidadVta,Costo,total Total,Concepto,Poliza,id_usuario " &
                  "FROM zz_snap_arttrans WHERE id_snapshot=" & idSnap & " AND id_empresa='" & emp & "' ORDER BY Movimiento"
            ' Chr(241) supplies the ñ in the column name. Missing quantities count as zero: with
            ' existencia 10, faltante 1, sobrante 2 and 3 accepted SOLTRA units, Disponible is
            ' 10-1+2-3 = 8. When the LEFT JOIN finds no branch, S.Id_Sucursal is null, the
            ' subquery matches nothing and no transfer quantity is subtracted. Litros and both
            ' money totals use the full existencia, not Disponible, and rows with zero existencia
            ' are dropped.
            Case "EXIST"
                ' Existencia disponible y existencia total por sucursal/tienda: al disponible se le restan
                ' faltante, dañado, obsoleto y las solicitudes de traspaso aceptadas, y se le suma el sobrante.
                Return set_top &
                "SELECT RTRIM(S.Id_Sucursal) Sucursal,E.articulo Articulo,A.nombre Nombre," &
                "A.unidadvta [Unidad Medida],A.capacidad_operacion Factor," &
                "(E.existencia - COALESCE(E.faltante,0) - COALESCE(E.da" & Chr(241) & "ado,0) - COALESCE(E.obsoleto,0) + COALESCE(E.sobrante,0) - " &
                "COALESCE((SELECT SUM(D.cantidad) FROM zz_snap_movtosinventdet D INNER JOIN zz_snap_movtosinvent M " &
                "ON M.id_snapshot=D.id_snapshot AND M.id_empresa=D.id_empresa AND M.movimiento=D.movimiento " &
                "WHERE M.id_snapshot=E.id_snapshot AND M.id_empresa=E.id_empresa AND M.tipo='SOLTRA' " &
                "AND M.estatus='ACEPTADO' AND M.id_sucursal=S.Id_Sucursal " &
                "AND D.articulo=E.articulo),0)) Disponible," &
                "E.existencia [Existencia Total],E.faltante Faltante,E.da" & Chr(241) & "ado [Da" & Chr(241) & "ado],E.obsoleto Obsoleto," &
                "E.sobrante Sobrante,(E.existencia*COALESCE(A.capacidad_operacion,0)) Litros," &
                "E.costoultimo [Costo Ultimo],(E.existencia*E.costoultimo) [$ Total Ultimo]," &
                "E.CostoProm [Costo Promedio],(E.existencia*E.CostoProm) [$ Total]," &
                "E.Acondicionamiento,E.tienda Clave " &
                "FROM zz_snap_exist E INNER JOIN alm.Articulos A ON A.articulo=E.articulo " &
                "LEFT JOIN Gob_Rel_DirEmpSuc S ON S.Id_Empresa=E.id_empresa AND S.Clave=E.tienda " &
                "WHERE E.id_snapshot=" & idSnap & " AND E.id_empresa='" & emp & "' " &
                "AND A.INVENTARIABLE=1 AND A.Estatus='ACTIVO' AND E.existencia<>0 " &
                "ORDER BY S.Id_Sucursal,E.articulo"
            Case "INV FIS"
                ' Year and period are passed as bare integers; this procedure receives no date
                ' strings.
                Return set_top & "EXEC dbo.ALM_SP_InvFisicos_SNAP " & idSnap & ",'" & emp & "'," & ej & "," & per
            Case "BALANZA"
                ' Ledger columns are named by month abbreviation. For per 5 the query reads
                ' Debe_may, Haber_may and Saldo_may, with Saldo_abr as the opening balance. For
                ' per 1 the opening balance comes from Saldo_ant, because MesCorto maps 0 to
                ' "ant".
                Dim mesc As String = MesCorto(per)
                Dim anter As String = MesCorto(per - 1)
                ' Sums per 4-digit account prefix, branch and account name within the snapshot's
                ' year, limited to accounts 1106 and 1107. HAVING drops groups whose opening,
                ' charges, credits and closing are all zero. Mov Neto is charges minus credits.
                Return set_top &
                "SELECT S.id_empresa Empresa, LEFT(S.id_cuentactb,4) Cuenta, S.id_sucursal Sucursal, C.nombre Nombre, " &
                " SUM(S.Saldo_" & anter & ") [Saldo Inicial], SUM(S.Debe_" & mesc & ") Cargos, SUM(S.Haber_" & mesc & ") Abonos, " &
                " SUM(S.Debe_" & mesc & ")-SUM(S.Haber_" & mesc & ") [Mov Neto], SUM(S.Saldo_" & mesc & ") [Saldo Final] " &
                " FROM CuentasCtb C INNER JOIN zz_snap_ctbsaldos S ON S.id_cuentactb=C.id_cuentactb AND S.id_empresa=C.id_empresa " &
                " WHERE S.id_snapshot=" & idSnap & " AND S.id_empresa='" & emp & "' AND S.ejercicio=" & ej &
                " AND (S.id_cuentactb LIKE '1106%' OR S.id_cuentactb LIKE '1107%') " &
                " GROUP BY S.id_empresa, LEFT(S.id_cuentactb,4), S.id_sucursal, C.nombre" &
                " HAVING SUM(S.Saldo_" & anter & ")<>0 OR SUM(S.Debe_" & mesc & ")<>0 OR SUM(S.Haber_" & mesc & ")<>0 OR SUM(S.Saldo_" & mesc & ")<>0" &
                " ORDER BY Cuenta, Sucursal"
            Case "SDO CLIENT"
                ' SDO CLIENT and ANT SDOS compute balances as of the end of the cutoff day. FACT
                ' DIA DET reads every stored invoice for the snapshot, with no date filter.
                Return set_top & SqlSdoClient(idSnap, emp, fcorte)
            Case "ANT SDOS"
                Return set_top & SqlAntSdos(idSnap, emp, fcorte)
            Case "FACT DIA DET"
                Return set_top & SqlFactDiaDet(idSnap, emp)
            Case Else
                Return set_top & "SELECT 'Hoja no reconocida' AS Aviso"
        End Select
    End Function

    ''' <summary>
    ''' Maps a month number to the three-letter suffix of the balance columns. 0 or less returns
    ''' "ant" and 1 to 12 return ene to dic; a value above 12 falls outside the array and throws.
    ''' </summary>
    Private Function MesCorto(m As Integer) As String
        Dim lista() As String = {"ant", "ene", "feb", "mar", "abr", "may", "jun", "jul", "ago", "sep", "oct", "nov", "dic"}
        If m <= 0 Then Return "ant"
        Return lista(m)
    End Function

    Private Function SqlSdoClient(idSnap As Integer, emp As String, fcorte As String) As String
        ' Appending 23:59:59 makes the cutoff cover the whole cutoff day, so applications dated
        ' that day count as already applied.
        Dim c As String = fcorte & " 23:59:59"
        ' The balance at the cutoff is the current document balance minus the net (cargo minus
        ' abono) of estatus-1 applications dated after the cutoff. For example, a document now at
        ' 100 that received a 40 payment after the cutoff gives 100 - (0 - 40) = 140. Only MXN,
        ' ACTUALIZAD, non-REMISION documents of TIPO CLIENTE customers, dated up to the cutoff,
        ' are included. CveDocto M feeds SaldoxAplicar, and D feeds the total and the aging by
        ' days past FechaVence. Clients whose summed balance nets to zero are dropped.
        Return "DECLARE @c datetime='" & c & "';" &
            ";WITH docs AS (SELECT c.id_sucursal,c.id_cliente,c.Nombre,c.CveDocto,c.FechaVence," &
            " c.saldodocto - COALESCE((SELECT SUM(a.cargo-a.abono) FROM zz_snap_cliaplicacion a" &
            " WHERE a.id_snapshot=" & idSnap & " AND a.cve_documento=c.cve_documento AND a.Fecha_Aplicacion>@c AND a.estatus=1),0) s" &
            " FROM zz_snap_cli_edocta c" &
            " WHERE c.id_snapshot=" & idSnap & " AND c.id_empresa='" & emp & "' AND c.CveTipoDocto NOT IN('REMISION') AND c.sEstatus='ACTUALIZAD'" &
            " AND c.c_Moneda='MXN' AND c.fecha<=@c AND c.id_cliente IN (SELECT id_cliente FROM clientes WHERE TIPO='CLIENTE'))" &
            " SELECT id_sucursal Sucursal,id_cliente Cliente,MAX(Nombre) [Nombre del Cliente]," &
            " SUM(CASE WHEN CveDocto='M' THEN s ELSE 0 END) SaldoxAplicar," &
            " SUM(CASE WHEN CveDocto='D' THEN s ELSE 0 END) Saldo_Total," &
            " SUM(CASE WHEN CveDocto='D' AND FechaVence>=@c THEN s ELSE 0 END) Saldo_Normal," &
            " SUM(CASE WHEN CveDocto='D' AND FechaVence<@c THEN s ELSE 0 END) Saldo_Venc," &
            " SUM(CASE WHEN CveDocto='D' AND DATEDIFF(day,FechaVence,@c) BETWEEN 1 AND 7 THEN s ELSE 0 END) [1 A 7]," &
            " SUM(CASE WHEN CveDocto='D' AND DATEDIFF(day,FechaVence,@c) BETWEEN 8 AND 15 THEN s ELSE 0 END) [8 A 15]," &
            " SUM(CASE WHEN CveDocto='D' AND DATEDIFF(day,FechaVence,@c) BETWEEN 16 AND 23 THEN s ELSE 0 END) [16 A 23]," &
            " SUM(CASE WHEN CveDocto='D' AND DATEDIFF(day,FechaVence,@c) BETWEEN 24 AND 30 THEN s ELSE 0 END) [24 A 30]," &
            " SUM(CASE WHEN CveDocto='D' AND DATEDIFF(day,FechaVence,@c) > 30 THEN s ELSE 0 END) [31 y Mas]" &
            " FROM docs GROUP BY id_sucursal,id_cliente HAVING SUM(s)<>0 ORDER BY Sucursal,MAX(Nombre)"
    End Function

    Private Function SqlAntSdos(idSnap As Integer, emp As String, fcorte As String) As String
        Dim c As String = fcorte & " 23:59:59"
        ' Lists each D document separately instead of one row per client. CROSS APPLY computes the
        ' same balance at the cutoff as SqlSdoClient, so it can be filtered to nonzero and
        ' bucketed. DV is days past due at the cutoff: DV 20 lands in [16 A 30], and DV 0 or
        ' negative lands in Sin Vencer. The vendor name is looked up within the chosen company and
        ' is blank when none matches.
        Return "DECLARE @c datetime='" & c & "';" &
            " SELECT c.id_sucursal Sucursal,c.id_vendedor Id_Vendedor, COALESCE((SELECT nombre FROM vendedores v" &
            " WHERE v.id_vendedor=c.id_vendedor AND v.id_empresa='" & emp & "'),'') Vendedor," &
            " c.id_cliente Cliente,c.Nombre [Nombre del Cliente],c.serie Serie,c.SerieFiscal,c.Numero Folio,c.Concepto," &
            " CONVERT(varchar,c.fecha,103) FechaFactura,CONVERT(varchar,c.fechavence,103) FechaVence," &
            " DATEDIFF(day,c.fechavence,@c) DV,c.Total TotalFactura,s.saldo [Saldo Fecha Especificada]," &
            " CASE WHEN DATEDIFF(day,c.fechavence,@c)<=0 THEN s.saldo ELSE 0 END [Sin Vencer]," &
            " CASE WHEN DATEDIFF(day,c.fechavence,@c) BETWEEN 1 AND 15 THEN s.saldo ELSE 0 END [1 A 15]," &
            " CASE WHEN DATEDIFF(day,c.fechavence,@c) BETWEEN 16 AND 30 THEN s.saldo ELSE 0 END [16 A 30]," &
            " CASE WHEN DATEDIFF(day,c.fechavence,@c) BETWEEN 31 AND 45 THEN s.saldo ELSE 0 END [31 A 45]," &
            " CASE WHEN DATEDIFF(day,c.fechavence,@c) BETWEEN 46 AND 60 THEN s.saldo ELSE 0 END [46 A 60]," &
            " CASE WHEN DATEDIFF(day,c.fechavence,@c) BETWEEN 61 AND 90 THEN s.saldo ELSE 0 END [61 A 90]," &
            " CASE WHEN DATEDIFF(day,c.fechavence,@c) BETWEEN 91 AND 120 THEN s.saldo ELSE 0 END [91 A 120]," &
            " CASE WHEN DATEDIFF(day,c.fechavence,@c) > 120 THEN s.saldo ELSE 0 END [Mayor120]" &
            " FROM zz_snap_cli_edocta c" &
            " CROSS APPLY (SELECT c.saldodocto - COALESCE((SELECT SUM(a.cargo-a.abono) FROM zz_snap_cliaplicacion a" &
            " WHERE a.id_snapshot=" & idSnap & " AND a.cve_documento=c.cve_documento AND a.Fecha_Aplicacion>@c AND a.estatus=1),0) AS saldo) s" &
            " WHERE c.id_snapshot=" & idSnap & " AND c.id_empresa='" & emp & "' AND c.CveDocto='D' AND c.CveTipoDocto NOT IN('REMISION')" &
            " AND c.sEstatus='ACTUALIZAD' AND c.c_Moneda='MXN' AND c.fecha<=@c" &
            " AND c.id_cliente IN (SELECT id_cliente FROM clientes WHERE TIPO='CLIENTE') AND s.saldo<>0" &
            " ORDER BY c.id_sucursal,c.Nombre,c.fecha"
    End Function

    Private Function SqlFactDiaDet(idSnap As Integer, emp As String) As String
        ' Header and detail are joined on movement, company and branch, and both sides are
        ' filtered to the same snapshot id so rows from different snapshots do not pair up. Only
        ' FACTURA documents in the three listed statuses are included. Fecha Cancelacion stays
        ' blank for ACTUALIZAD, and iTipoEntrega 2 reads REPARTO. Articles missing from
        ' alm.Articulos leave null article columns and zero Litros.
        Return "SELECT F.movimiento Movimiento,F.id_sucursal Sucursal,CONVERT(varchar,F.fecha,103) Fecha," &
            "YEAR(F.fecha) [A" & Chr(241) & "o],MONTH(F.fecha) Mes,DAY(F.fecha) Dia," &
            " F.id_vendedor Id_Vendedor,COALESCE((SELECT nombre FROM vendedores v WHERE v.id_vendedor=F.id_vendedor" &
            " AND v.id_empresa=F.id_empresa),'') Vendedor," &
            " F.id_cliente Id_Cliente,COALESCE((SELECT TOP 1 nombre FROM Clientes cl WHERE cl.id_cliente=F.id_cliente),'') Cliente," &
            " COALESCE((SELECT Nombre FROM alm.Divisiones di WHERE di.Division=A.Division),'') Division," &
            " COALESCE((SELECT Nombre FROM alm.Departamentos de WHERE de.Depto=A.Depto),'') Depto," &
            " COALESCE((SELECT Nombre FROM alm.Familias fa WHERE fa.division=A.Division AND fa.depto=A.Depto AND fa.Familia=A.Familia),'') Familia," &
            " D.articulo Articulo,A.nombre Descripcion,A.unidadvta [Unidad Vta],F.CveTipoDocto [Tipo Docto],F.folio Folio," &
            " D.cantidad Cantidad,A.capacidad_operacion Factor,D.cantidad*COALESCE(A.capacidad_operacion,0) Litros," &
            " D.precio Precio,D.iva Iva,D.subtotal [Importe C/IVA],D.importe [Importe Sin/IVA],D.costo [Importe Costo]," &
            " COALESCE(D.costo_canc,0) [Importe Costo CANC],F.estatus Estatus," &
            " CASE WHEN F.estatus='ACTUALIZAD' THEN '' ELSE CONVERT(varchar,F.fecha_cancelacion,103) END [Fecha Cancelacion]," &
            " CASE WHEN F.iTipoEntrega=2 THEN 'REPARTO' ELSE 'CLIENTE' END [Tipo Reparto]" &
            " FROM zz_snap_facturas F" &
            " INNER JOIN zz_snap_facturasdet D ON D.movimiento=F.movimiento AND D.id_empresa=F.id_empresa AND D.id_sucursal=F.id_sucursal" &
            " LEFT JOIN alm.Articulos A ON A.articulo=D.articulo" &
            " WHERE F.id_snapshot=" & idSnap & " AND D.id_snapshot=" & idSnap & " AND F.id_empresa='" & emp & "' AND F.CveTipoDocto='FACTURA'" &
            " AND F.estatus IN ('ACTUALIZAD','REVOCADO','REFACTURADO')" &
            " ORDER BY F.fecha,F.movimiento"
    End Function

    Private Sub btnExportarTodo_Click(sender As Object, e As EventArgs) Handles btnExportarTodo.Click
        If cboSnapshot.SelectedValue Is Nothing Then Exit Sub
        ' The suggested file name carries the company, since one workbook covers one company and
        ' one snapshot.
        Dim drv As New SaveFileDialog
        drv.Filter = "Libro de Excel|*.xlsx"
        drv.FileName = "Cierre_" & cboEmpresa.Text.Trim & ".xlsx"
        If drv.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim idSnap As Integer, ej As Integer, per As Integer, fcorte As String = ""
            DatosSnapshot(idSnap, ej, per, fcorte)
            Dim emp As String = cboEmpresa.Text.Trim
            Dim sFini As String = ej.ToString & per.ToString("00") & "01"

            ' Bloquear botones mientras corre y mostrar barra de progreso por hoja
            btnExportarTodo.Enabled = False : btnExportar.Enabled = False : btnConsultar.Enabled = False
            ' Buttons are disabled first because Application.DoEvents in the loop lets clicks
            ' through. The bar moves one step per sheet, so its maximum is the number of sheets.
            pbCarga.Minimum = 0 : pbCarga.Maximum = cboHoja.Items.Count : pbCarga.Value = 0 : pbCarga.Visible = True

            ' OfficeOpenXml.ExcelPackage.LicenseContext = OfficeOpenXml.LicenseContext.Commercial (EPPlus 5+ only; 4.5.3.3 needs no licence declaration)
            Using pkg As New OfficeOpenXml.ExcelPackage()
                Dim nHojas As Integer = cboHoja.Items.Count
                For h As Integer = 0 To nHojas - 1
                    ' Every entry in the sheet list is exported, not just the selected sheet, and
                    ' each worksheet takes its entry's name.
                    Dim hoja As String = cboHoja.Items(h).ToString
                    lblInfo.Text = "Generando hoja " & (h + 1) & " de " & nHojas & ": " & hoja & " ..."
                    lblInfo.Refresh() : Application.DoEvents()

                    Dim dt As New DataTable
                    Try
                        ' Uses the same range as btnConsultar_Click: the first day of the period
                        ' through the cutoff.
                        dt = EjecutaTabla(ArmarSql(hoja, idSnap, emp, ej, per, sFini, fcorte, fcorte))
                    Catch ex As Exception
                        ' si una hoja falla, meterla con un aviso para no tirar todo el archivo
                        dt = New DataTable : dt.Columns.Add("Aviso") : dt.Rows.Add("No se pudo generar: " & ex.Message)
                    End Try

                    Dim ws = pkg.Workbook.Worksheets.Add(hoja)
                    ' A query that returns no result set leaves zero columns, and the worksheet
                    ' stays empty.
                    If dt.Columns.Count > 0 Then
                        ' Datos + tabla estructurada con filtros, estilo y encabezado congelado
                        ws.Cells("A1").LoadFromDataTable(dt, True)
                        ' A table is added only when there is at least one data row below the
                        ' header; its range covers the header row plus every data row.
                        If dt.Rows.Count > 0 Then
                            Dim rng = ws.Cells(1, 1, dt.Rows.Count + 1, dt.Columns.Count)
                            ' Table names must be unique in the workbook and contain only letters,
                            ' digits and underscores: "ART TRANS" at index 2 becomes
                            ' t_ART_TRANS_3.
                            Dim tNombre As String = "t_" & System.Text.RegularExpressions.Regex.Replace(hoja, "[^A-Za-z0-9]", "_") & "_" & (h + 1)
                            Dim tbl = ws.Tables.Add(rng, tNombre)
                            tbl.TableStyle = OfficeOpenXml.Table.TableStyles.Medium2
                            tbl.ShowFilter = True
                            ' Freezes everything above row 2, so the header row stays visible
                            ' while scrolling.
                            ws.View.FreezePanes(2, 1)
                        End If
                        ' Dimension is null on a worksheet with no cells, so columns are
                        ' auto-fitted only when something was written.
                        If ws.Dimension IsNot Nothing Then ws.Cells(ws.Dimension.Address).AutoFitColumns()
                    End If

                    ' Advances after every sheet, including ones replaced by a notice, so the bar
                    ' stays in step with the loop.
                    pbCarga.Value = h + 1 : Application.DoEvents()
                Next

                lblInfo.Text = "Guardando archivo ..." : lblInfo.Refresh() : Application.DoEvents()
                ' Nothing reaches disk before this call, so an error that escapes the loop leaves
                ' no partial file.
                pkg.SaveAs(New IO.FileInfo(drv.FileName))
            End Using

            lblInfo.Text = "Exportado (todas las hojas): " & drv.FileName
            MsgBox("Paquete de cierre exportado a un solo Excel:" & vbCrLf & drv.FileName, vbInformation, "Exportar TODO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Exportar TODO")
        Finally
            ' Runs on success or failure, so the buttons disabled above are always re-enabled.
            Me.Cursor = Cursors.Default : pbCarga.Visible = False
            btnExportarTodo.Enabled = True : btnExportar.Enabled = True : btnConsultar.Enabled = True
        End Try
    End Sub

    Private Sub btnExportar_Click(sender As Object, e As EventArgs) Handles btnExportar.Click
        ' Exports only what the last query put in the grid, so a Consultar must run first.
        If Grid.Rows.Count = 0 Then
            MsgBox("No hay datos que exportar. Consulta primero.", vbInformation, "Exportar") : Exit Sub
        End If
        Try
            ' The layout of this workbook comes from the shared Conexiones helper, not from the
            ' OfficeOpenXml code above.
            Conexiones.Exporta_a_Excel(Grid)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Exportar")
        End Try
    End Sub
End Class
