' Builds a per-third-party reconciliation report for one company, category (rubro) and month. The
' user types a reconciled balance, an offset amount and a reason in the grid, and the form writes
' those edits back to the database or exports them to an .xlsx file. GenerarReporte queries system
' balances, stored reconciliations and offsets, fills the grid, tags each row with its loaded text
' and records the company, category and period in the Gen* fields. Grid edits recompute the
' difference and adjusted columns as the user types. GuardarCambios compares each row with its
' tag, validates, then upserts or deletes inside one transaction keyed by the Gen* fields, and
' regenerates. Changing any combo clears the grid and GenRubro, which blocks saving and exporting
' until the report is generated again.
Imports System.Data.SqlClient
Imports OfficeOpenXml

Public Class FrmRelAnaliticas

    'Relaciones analíticas (CLIENTES/DEUDORES/PROVEEDORES/ACREEDORES/ANTICIPOS):
    'saldo del sistema por tercero, captura del saldo conciliado (diferencia =
    'conciliado - sistema) y, para los rubros activos (clientes y deudores), la
    'aplicación (neteo) contra su rubro pasivo, con el motivo de cada ajuste.

    'Mapa rubro activo -> rubro pasivo para el neteo por tercero
    Private ReadOnly RubroPasivoDe As New Dictionary(Of String, String) From {
        {"CLIENTES", "PROVEEDORES"},
        {"DEUDORES", "ACREEDORES"}
    }

    'Empresa/rubro/periodo con que se generó el reporte (para el guardado)
    Private GenEmpresa As String = ""
    Private GenRubro As String = ""
    Private GenEjercicio As Integer
    Private GenMes As Integer
    Private GenEsActivo As Boolean

    ''' <summary>
    ''' Editable columns are shaded yellow; every other column is display-only or computed.
    ''' </summary>
    Private Sub FrmRelAnaliticas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VOficina.btnMostrar(cmdGenerar)
        VOficina.btnMostrar(cmdGuardar)
        VOficina.btnMostrar(cmdExportar)
        VOficina.btnMostrar(cmdSugerirNeteo)

        Grid.DefaultCellStyle.Font = New Font("Calibri", 9, FontStyle.Regular)

        'Cifras alineadas a la derecha
        For Each sCol As String In New String() {"ColSaldoSistema", "ColConciliado", "ColDiferencia",
                                                 "ColAplicacion", "ColSugerido", "ColAjustado"}
            Grid.Columns(sCol).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next

        'Columnas capturables (editables) en amarillo pastel
        Grid.Columns("ColConciliado").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColAplicacion").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColMotivo").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow

        CboRubro.Items.Clear()
        ' ANTICIPOS is not a key of RubroPasivoDe, so it is handled like a liability category:
        ' read-only offset and no suggestion.
        CboRubro.Items.AddRange(New String() {"CLIENTES", "DEUDORES", "PROVEEDORES", "ACREEDORES", "ANTICIPOS"})
        CboRubro.SelectedIndex = 0

        CboEjercicio.Items.Clear()
        ' Offers the current year and the three before it, newest first, so index 1 is last year.
        For i As Integer = 0 To 3
            CboEjercicio.Items.Add(Year(Now) - i)
        Next
        CboEjercicio.SelectedIndex = 0

        CboMes.Items.Clear()
        For i As Integer = 1 To 12
            CboMes.Items.Add(i)
        Next
        ' The default period is the previous month, and in January that is December (index 11) of
        ' last year (index 1). In March, Month returns 3 and index 1 selects month 2. GenRubro is
        ' still empty during load, so the change events fired here clear nothing.
        If Month(Now) = 1 Then
            CboMes.SelectedIndex = 11
            CboEjercicio.SelectedIndex = 1
        Else
            CboMes.SelectedIndex = Month(Now) - 2 'Mes anterior
        End If
    End Sub

    'Cualquier cambio de periodo/rubro invalida el reporte generado
    Private Sub Combos_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboRubro.SelectedIndexChanged, CboEjercicio.SelectedIndexChanged, CboMes.SelectedIndexChanged
        ' This only acts when a report is loaded, and unsaved grid edits are discarded here.
        ' Resetting GenRubro stops edits made for one period from being saved under another.
        If GenRubro <> "" Then
            Grid.Rows.Clear()
            GenRubro = ""
            Me.Text = " Relaciones Analíticas"
        End If
    End Sub

    ''' <summary>
    ''' Lenient parse: Nothing or unparseable text yields 0 instead of raising an error.
    ''' NumberStyles.Any with the current culture accepts group separators and signs, so text such
    ''' as "1,234.50" produced by FormatNumber parses back to 1234.50.
    ''' </summary>
    Private Function ANum(ByVal v As Object) As Decimal
        Dim d As Decimal = 0
        If v IsNot Nothing Then Decimal.TryParse(v.ToString(), Globalization.NumberStyles.Any, Nothing, d)
        Return d
    End Function

    ''' <summary>
    ''' Uses the same parsing rules as ANum. GuardarCambios calls it to reject text that ANum would
    ''' otherwise turn into 0 without notice.
    ''' </summary>
    Private Function EsNumValido(ByVal s As String) As Boolean
        Dim d As Decimal
        Return Decimal.TryParse(s, Globalization.NumberStyles.Any, Nothing, d)
    End Function

    ''' <summary>
    ''' Invariant culture keeps "." as the decimal point with no group separators when the value is
    ''' concatenated into SQL text, whatever the regional settings. For example, 1234.5 becomes
    ''' "1234.5", never "1234,5" or "1,234.5".
    ''' </summary>
    Private Function NumSql(ByVal d As Decimal) As String
        Return d.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Returns trimmed text, or "" for an empty cell, so blank and whitespace-only captures compare
    ''' equal in FilaModificada and in every emptiness check.
    ''' </summary>
    Private Function Celda(ByVal Fila As DataGridViewRow, ByVal sCol As String) As String
        Dim v = Fila.Cells(sCol).Value
        If v Is Nothing Then Return ""
        Return v.ToString().Trim()
    End Function

    ''' <summary>
    ''' On any error, control jumps to MError, which restores the cursor and shows the message
    ''' without touching the Gen* fields.
    ''' </summary>
    Private Sub GenerarReporte()
        On Error GoTo MError

        Dim sRubro As String = CboRubro.Text
        ' The combo text is converted implicitly to Integer; the year and month combos only ever
        ' hold integers added at load.
        Dim iEjercicio As Integer = CboEjercicio.Text
        Dim iMes As Integer = CboMes.Text
        Dim sEmpresa As String = Trim(Glb_Id_Empresa)
        Dim esActivo As Boolean = RubroPasivoDe.ContainsKey(sRubro)

        ' Outside asset categories the offset is shown read-only, because it comes from the asset
        ' side's records and this form does not save it there.
        Grid.Columns("ColAplicacion").ReadOnly = Not esActivo
        cmdSugerirNeteo.Enabled = esActivo

        Cursor = Cursors.WaitCursor

        ' Produces one row per active third party of the company. bal.Terceros is the base table
        ' with left joins, so a third party still appears without a system balance.
        Dim sSql As String = " Select t.Id_Tercero, t.Nombre, t.EsFilial,"
        sSql &= "   Coalesce(ss.SaldoSistema, 0) As SaldoSistema,"
        sSql &= "   c.SaldoConciliado, c.Motivo,"
        sSql &= "   ap.Importe As Aplicacion,"
        sSql &= "   Coalesce(cp.SaldoSistema, 0) As SaldoContraparte"
        sSql &= " From bal.Terceros t"

        'Saldo actual por tercero (siempre del rubro que se conciliará)
        sSql &= " Left Join bal.FN_SaldosTercero(" & iEjercicio & ", " & iMes & ") ss On ss.Id_Tercero = t.Id_Tercero And ss.Rubro = @Rubro"
        'Conciliación ya capturada
        sSql &= " Left Join bal.Conciliaciones c On c.Id_Empresa = t.Id_Empresa And c.Ejercicio = " & iEjercicio & " And c.Mes = " & iMes
        sSql &= "   And c.Rubro = @Rubro And c.Id_Tercero = t.Id_Tercero"

        If esActivo Then
            'Neteo: la aplicación del rubro activo y el saldo de su contraparte pasiva
            sSql &= " Left Join (Select Id_Tercero, Sum(Importe) Importe From bal.Aplicaciones"
            ' For assets, this sums the offsets where this category is the asset side, per third
            ' party. It also joins the counterpart liability balance from the same function for
            ' @RubroPasivo.
            sSql &= "   Where Id_Empresa = @Empresa And Ejercicio = " & iEjercicio & " And Mes = " & iMes
            sSql &= " And RubroActivo = @Rubro Group By Id_Tercero) ap On ap.Id_Tercero = t.Id_Tercero"
            sSql &= " Left Join bal.FN_SaldosTercero(" & iEjercicio & ", " & iMes & ") cp On cp.Id_Tercero = t.Id_Tercero And cp.Rubro = @RubroPasivo"
        Else
            sSql &= " Left Join (Select Id_Tercero, Sum(Importe) Importe From bal.Aplicaciones"
            ' For liabilities, this sums the offsets recorded against this category as the
            ' liability side. The always-false join leaves SaldoContraparte at 0 through Coalesce,
            ' so both branches return the same columns.
            sSql &= "   Where Id_Empresa = @Empresa And Ejercicio = " & iEjercicio & " And Mes = " & iMes
            sSql &= " And RubroPasivo = @Rubro Group By Id_Tercero) ap On ap.Id_Tercero = t.Id_Tercero"
            sSql &= " Left Join bal.FN_SaldosTercero(" & iEjercicio & ", " & iMes & ") cp On 1 = 0"
        End If

        sSql &= " Where t.Id_Empresa = @Empresa And t.Estatus = 'ACTIVO'"
        ' Drops third parties that have no balance, no stored reconciliation and no offset. Rows
        ' are ordered by absolute system balance, largest first, with ties broken by name.
        sSql &= " And (ss.SaldoSistema Is Not Null Or c.Id Is Not Null Or ap.Importe Is Not Null)"
        sSql &= " Order By Coalesce(Abs(ss.SaldoSistema), 0) Desc, t.Nombre"

        Glb_cnnServer.Dispose()
        Dim cmd As New SqlCommand(sSql, Glb_cnnServer)
        cmd.CommandTimeout = 300
        cmd.Parameters.AddWithValue("@Empresa", sEmpresa)
        cmd.Parameters.AddWithValue("@Rubro", sRubro)
        ' @RubroPasivo is always added, even though the non-asset SQL never references it.
        cmd.Parameters.AddWithValue("@RubroPasivo", If(esActivo, RubroPasivoDe(sRubro), ""))
        Dim dr As SqlDataReader = cmd.ExecuteReader()

        Dim saldoSistema As Decimal
        Dim saldoContraparte As Decimal
        Dim sConciliado As String
        Dim rConciliado As Decimal
        Dim sAplicacion As String
        Dim rAplicacion As Decimal
        Dim rSugerido As Decimal
        Dim sMotivo As String

        Grid.Rows.Clear()

        Do While dr.Read()
            ' Both balances are coalesced in SQL, so they are never DBNull here. SaldoConciliado,
            ' Aplicacion and Motivo can be.
            saldoSistema = dr("SaldoSistema")
            saldoContraparte = dr("SaldoContraparte")

            sConciliado = ""
            ' Without a stored reconciliation, the conciliado cell stays blank but computes as the
            ' system balance. The difference is then blank and the adjusted value equals system
            ' minus offset.
            rConciliado = saldoSistema 'Default: conciliado = sistema
            If Not IsDBNull(dr("SaldoConciliado")) Then
                sConciliado = FormatNumber(dr("SaldoConciliado"), 2)
                rConciliado = dr("SaldoConciliado")
            End If

            sAplicacion = ""
            rAplicacion = 0
            If Not IsDBNull(dr("Aplicacion")) Then
                rAplicacion = dr("Aplicacion")
                sAplicacion = FormatNumber(rAplicacion, 2)
            End If

            ' With "omit zeros" checked, rows whose three amounts all round to 0.00 are never
            ' loaded, so they cannot be edited or saved in that run.
            If ChkOmitirCeros.Checked And Math.Round(saldoSistema, 2) = 0 _
                    And Math.Round(rConciliado, 2) = 0 And Math.Round(rAplicacion, 2) = 0 Then Continue Do

            'Tope sugerido del neteo: el menor entre el saldo conciliado y el de la contraparte
            rSugerido = 0
            ' Both amounts must be positive after rounding. Conciliado 1,500.00 with counterpart
            ' 900.00 suggests 900.00. If either amount is zero or negative, the suggestion is 0
            ' and shows blank.
            If esActivo AndAlso Math.Round(rConciliado, 2) > 0 AndAlso Math.Round(saldoContraparte, 2) > 0 Then
                rSugerido = Math.Min(Math.Round(rConciliado, 2), Math.Round(saldoContraparte, 2))
            End If

            sMotivo = IIf(IsDBNull(dr("Motivo")), "", dr("Motivo")).ToString()

            ' Values are positional, so their order must match the grid's column order. The
            ' difference is conciliado minus system, and only when a reconciliation exists. The
            ' adjusted value is always conciliado minus offset. For example, system 1,000,
            ' conciliado 1,200 and offset 300 give a difference of 200.00 and an adjusted value of
            ' 900.00.
            Grid.Rows.Add(Trim(dr("Nombre")),
                          IIf(dr("EsFilial"), "SI", "").ToString(),
                          FormatNumber(saldoSistema, 2),
                          sConciliado,
                          IIf(sConciliado = "", "", FormatNumber(rConciliado - saldoSistema, 2)).ToString(),
                          sAplicacion,
                          IIf(rSugerido = 0, "", FormatNumber(rSugerido, 2)).ToString(),
                          FormatNumber(rConciliado - rAplicacion, 2),
                          sMotivo,
                          dr("Id_Tercero"))
            'Valores guardados de la fila (para detectar cambios después)
            Grid.Rows(Grid.Rows.Count - 1).Tag = sConciliado & "|" & sAplicacion & "|" & sMotivo
        Loop
        dr.Close()

        ' These fields are set only after the whole reader has been consumed without error.
        GenEmpresa = sEmpresa
        GenRubro = sRubro
        GenEjercicio = iEjercicio
        GenMes = iMes
        GenEsActivo = esActivo
        ' The count in the caption reflects the rows after zero-balance rows have been omitted.
        Me.Text = " Relación Analítica de " & sRubro & " - " & Trim(Glb_Id_Empresa) & " - " & NombreMes(iMes) & " " & iEjercicio & " (" & Grid.Rows.Count & ")"

        Cursor = Cursors.Default
        Exit Sub
MError:
        Cursor = Cursors.Default
        MsgBox(Err.Description, vbCritical, "Error al generar relación analítica")
    End Sub

    'Recalcula diferencia / ajustado cuando se captura en la fila
    Private Sub Grid_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellValueChanged
        ' Header clicks (row -1) and edits to other columns are ignored. This also keeps the
        ' ColDiferencia and ColAjustado writes below from re-entering the recalculation.
        If e.RowIndex < 0 Then Exit Sub
        Dim sCol As String = Grid.Columns(e.ColumnIndex).Name
        If sCol <> "ColConciliado" And sCol <> "ColAplicacion" Then Exit Sub

        Dim Fila As DataGridViewRow = Grid.Rows(e.RowIndex)
        Dim saldoSistema As Decimal = ANum(Fila.Cells("ColSaldoSistema").Value)
        Dim sConciliado As String = Celda(Fila, "ColConciliado")
        ' Unparseable text counts as 0 through ANum, and a blank conciliado falls back to the
        ' system balance, mirroring GenerarReporte. For example, system 500 with "450" typed and
        ' no offset gives a difference of -50.00 and an adjusted value of 450.00.
        Dim rConciliado As Decimal = IIf(sConciliado = "", saldoSistema, ANum(sConciliado))
        Dim rAplicacion As Decimal = ANum(Fila.Cells("ColAplicacion").Value)

        Fila.Cells("ColDiferencia").Value = IIf(sConciliado = "", "", FormatNumber(rConciliado - saldoSistema, 2))
        Fila.Cells("ColAjustado").Value = FormatNumber(rConciliado - rAplicacion, 2)
    End Sub

    'Copia el neteo sugerido a la columna de aplicación (los que aún no tienen)
    Private Sub cmdSugerirNeteo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSugerirNeteo.Click
        Dim iCont As Integer = 0
        ' Only rows with a suggestion and an empty offset are filled, so existing offsets are
        ' never overwritten. Each assignment fires CellValueChanged, which refreshes the adjusted
        ' value. The text is copied exactly, so GuardarCambios can later flag it as automatic.
        ' Nothing is stored until Guardar.
        For Each Fila As DataGridViewRow In Grid.Rows
            Dim sSugerido As String = Celda(Fila, "ColSugerido")
            Dim sAplicacion As String = Celda(Fila, "ColAplicacion")
            If sSugerido <> "" And sAplicacion = "" Then
                Fila.Cells("ColAplicacion").Value = sSugerido
                iCont += 1
            End If
        Next
        MsgBox("Se aplicó el neteo sugerido en " & iCont & " terceros. Revisa y presiona Guardar.", vbInformation, "Neteo sugerido")
    End Sub

    'True si la fila se modificó contra lo generado desde la base
    Private Function FilaModificada(ByVal Fila As DataGridViewRow) As Boolean
        ' The three trimmed cells are joined with "|" the same way GenerarReporte built the tag. A
        ' row without a tag counts as modified unless all three cells are blank.
        Dim sTag As String = If(Fila.Tag Is Nothing, "", Fila.Tag.ToString())
        Return Celda(Fila, "ColConciliado") & "|" & Celda(Fila, "ColAplicacion") & "|" & Celda(Fila, "ColMotivo") <> sTag
    End Function

    'Guarda las filas modificadas en una sola transacción
    '(por fila: actualiza si existe, si no inserta; o borra si se vació)
    Private Sub GuardarCambios()
        ' A loaded report is required, because every key written below comes from the Gen* fields.
        If GenRubro = "" Or Grid.Rows.Count = 0 Then
            MsgBox("No hay un reporte generado que guardar.", vbExclamation, "Guardar")
            Exit Sub
        End If

        Dim sRubroPasivo As String = If(GenEsActivo, RubroPasivoDe(GenRubro), "")

        'Validaciones previas antes de abrir la transacción
        For Each Fila As DataGridViewRow In Grid.Rows
            ' Every modified row is validated before any database work, so one bad amount or an
            ' over-long motive stops the whole save with nothing written.
            If FilaModificada(Fila) Then
                Dim sConciliado As String = Celda(Fila, "ColConciliado")
                Dim sAplicacion As String = Celda(Fila, "ColAplicacion")

                If sConciliado <> "" AndAlso Not EsNumValido(sConciliado) Then
                    MsgBox("El saldo conciliado de """ & Celda(Fila, "ColTercero") & """ no es un número válido: " & sConciliado, vbExclamation, "Guardar")
                    Exit Sub
                End If
                If sAplicacion <> "" AndAlso Not EsNumValido(sAplicacion) Then
                    MsgBox("La aplicación de """ & Celda(Fila, "ColTercero") & """ no es un número válido: " & sAplicacion, vbExclamation, "Guardar")
                    Exit Sub
                End If
                If Celda(Fila, "ColMotivo").Length > 250 Then
                    MsgBox("El motivo de """ & Celda(Fila, "ColTercero") & """ excede 250 caracteres.", vbExclamation, "Guardar")
                    Exit Sub
                End If
            End If
        Next

        Cursor = Cursors.WaitCursor

        Dim iConc As Integer = 0
        Dim iAplc As Integer = 0
        Glb_cnnServer.Dispose()
        Dim cnn As SqlConnection = Glb_cnnServer()
        ' All statements below share this connection and transaction. Either every modified row is
        ' written, or none is after Rollback.
        Dim tran As SqlTransaction = cnn.BeginTransaction()

        Try
            For Each Fila As DataGridViewRow In Grid.Rows
                If FilaModificada(Fila) Then
                    ' The third-party key is read from the ColIdTercero cell and converted
                    ' implicitly to Integer.
                    Dim idTercero As Integer = Fila.Cells("ColIdTercero").Value
                    Dim saldoSistema As Decimal = ANum(Fila.Cells("ColSaldoSistema").Value)
                    Dim sConciliado As String = Celda(Fila, "ColConciliado")
                    Dim sMotivo As String = Celda(Fila, "ColMotivo")
                    Dim sSql As String

                    'Conciliación (solo si hay algo capturado)
                    If sConciliado <> "" Or sMotivo <> "" Then
                        ' A motive alone still stores a reconciliation, with the reconciled
                        ' balance defaulting to the system balance. The stored SaldoSistema is the
                        ' value shown when the report was generated, not a fresh read.
                        Dim rConciliado As Decimal = IIf(sConciliado = "", saldoSistema, ANum(sConciliado))
                        ' A single batch either updates or inserts, keyed by company, year, month,
                        ' category and third party. Both paths mark the row as 'CAPTURA' and
                        ' record the current user.
                        sSql = " If Exists (Select 1 From bal.Conciliaciones Where Id_Empresa=@Empresa And Ejercicio=" & GenEjercicio & " And Mes=" & GenMes & " And Rubro=@Rubro And Id_Tercero=" & idTercero & ")"
                        sSql &= " Update bal.Conciliaciones Set SaldoSistema=" & NumSql(saldoSistema) & ", SaldoConciliado=" & NumSql(rConciliado) & ", Motivo=@Motivo, Origen='CAPTURA', Id_Usuario=@Usuario, Fum=GetDate()"
                        sSql &= "   Where Id_Empresa=@Empresa And Ejercicio=" & GenEjercicio & " And Mes=" & GenMes & " And Rubro=@Rubro And Id_Tercero=" & idTercero
                        sSql &= " Else Insert Into bal.Conciliaciones (Id_Empresa,Ejercicio,Mes,Rubro,Id_Tercero,SaldoSistema,SaldoConciliado,Motivo,Origen,Id_Usuario)"
                        sSql &= "   Values (@Empresa," & GenEjercicio & "," & GenMes & ",@Rubro," & idTercero & "," & NumSql(saldoSistema) & "," & NumSql(rConciliado) & ",@Motivo,'CAPTURA',@Usuario)"
                    Else
                        'Se vació el renglón: se limpia
                        sSql = " Delete From bal.Conciliaciones Where Id_Empresa=@Empresa And Ejercicio=" & GenEjercicio & " And Mes=" & GenMes & " And Rubro=@Rubro And Id_Tercero=" & idTercero
                    End If
                    Dim c1 As New SqlCommand(sSql, cnn, tran)
                    c1.Parameters.AddWithValue("@Empresa", GenEmpresa)
                    c1.Parameters.AddWithValue("@Rubro", GenRubro)
                    c1.Parameters.AddWithValue("@Motivo", sMotivo)
                    c1.Parameters.AddWithValue("@Usuario", Trim(Glb_Usuario))
                    ' Math.Max keeps a negative result from ExecuteNonQuery from lowering the
                    ' count. A delete that finds no row adds 0.
                    iConc += Math.Max(c1.ExecuteNonQuery(), 0)
                    c1 = Nothing

                    'Aplicación (neteo) — solo rubros activos
                    If GenEsActivo Then
                        Dim sAplicacion As String = Celda(Fila, "ColAplicacion")
                        Dim sSugerido As String = Celda(Fila, "ColSugerido")
                        If sAplicacion <> "" Then
                            Dim rAplicacion As Decimal = ANum(sAplicacion)
                            ' EsAutomatica is 1 only when the offset text equals the suggested
                            ' text exactly, as after cmdSugerirNeteo. Typing "900" against a
                            ' suggested "900.00" stores 0.
                            Dim esAuto As Integer = IIf(sAplicacion = sSugerido, 1, 0)
                            ' The offset key includes both the asset and the liability category.
                            ' The same motive text is written here and to the reconciliation.
                            sSql = " If Exists (Select 1 From bal.Aplicaciones Where Id_Empresa=@Empresa And Ejercicio=" & GenEjercicio & " And Mes=" & GenMes & " And Id_Tercero=" & idTercero & " And RubroActivo=@Rubro And RubroPasivo=@RubroPasivo)"
                            sSql &= " Update bal.Aplicaciones Set Importe=" & NumSql(rAplicacion) & ", EsAutomatica=" & esAuto & ", Motivo=@Motivo, Origen='CAPTURA', Id_Usuario=@Usuario, Fum=GetDate()"
                            sSql &= "   Where Id_Empresa=@Empresa And Ejercicio=" & GenEjercicio & " And Mes=" & GenMes & " And Id_Tercero=" & idTercero & " And RubroActivo=@Rubro And RubroPasivo=@RubroPasivo"
                            sSql &= " Else Insert Into bal.Aplicaciones (Id_Empresa,Ejercicio,Mes,Id_Tercero,RubroActivo,RubroPasivo,Importe,EsAutomatica,Motivo,Origen,Id_Usuario)"
                            sSql &= "   Values (@Empresa," & GenEjercicio & "," & GenMes & "," & idTercero & ",@Rubro,@RubroPasivo," & NumSql(rAplicacion) & "," & esAuto & ",@Motivo,'CAPTURA',@Usuario)"
                        Else
                            ' A blank offset deletes any stored offset, including when only
                            ' conciliado or motive changed. If no offset was stored, it affects 0
                            ' rows.
                            sSql = " Delete From bal.Aplicaciones Where Id_Empresa=@Empresa And Ejercicio=" & GenEjercicio & " And Mes=" & GenMes & " And Id_Tercero=" & idTercero & " And RubroActivo=@Rubro And RubroPasivo=@RubroPasivo"
                        End If
                        Dim c2 As New SqlCommand(sSql, cnn, tran)
                        c2.Parameters.AddWithValue("@Empresa", GenEmpresa)
                        c2.Parameters.AddWithValue("@Rubro", GenRubro)
                        c2.Parameters.AddWithValue("@RubroPasivo", sRubroPasivo)
                        c2.Parameters.AddWithValue("@Motivo", sMotivo)
                        c2.Parameters.AddWithValue("@Usuario", Trim(Glb_Usuario))
                        iAplc += Math.Max(c2.ExecuteNonQuery(), 0)
                        c2 = Nothing
                    End If
                End If
            Next
            ' The commit runs only after every modified row has gone through without an exception.
            tran.Commit()
        Catch ex As Exception
            Try
                ' A failure during Rollback is swallowed so the user sees the original error. The
                ' grid keeps its edits because nothing is regenerated on this path.
                tran.Rollback()
            Catch
            End Try
            Cursor = Cursors.Default
            MsgBox("No se guardó NINGÚN cambio (se revirtió todo): " & ex.Message, vbCritical, "Error al guardar")
            Exit Sub
        End Try

        Cursor = Cursors.Default
        MsgBox("Guardado. Conciliaciones afectadas: " & iConc & ", aplicaciones afectadas: " & iAplc & ".", vbInformation, "Guardar")
        ' Regenerating reloads the stored values into fresh tags, so saved rows no longer count as
        ' modified.
        GenerarReporte()
    End Sub

    Private Sub cmdGenerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenerar.Click
        GenerarReporte()
    End Sub

    Private Sub cmdGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGuardar.Click
        GuardarCambios()
    End Sub

    'Exporta el grid a .xlsx con EPPlus
    Private Sub cmdExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExportar.Click
        ' Exporting requires a loaded report, because the title and file name come from the Gen*
        ' fields.
        If Grid.Rows.Count = 0 Or GenRubro = "" Then
            MsgBox("No hay datos para exportar. Primero genera el reporte.", vbExclamation, "Exportar Excel")
            Exit Sub
        End If

        Dim Sav As New SaveFileDialog()
        Sav.Filter = "Excel (*.xlsx)|*.xlsx"
        Sav.FileName = "RelAnalitica_" & GenRubro & "_" & Trim(Glb_Id_Empresa) & "_" & GenEjercicio & "_" & GenMes & ".xlsx"

        If Sav.ShowDialog() = DialogResult.OK Then
            Cursor = Cursors.WaitCursor
            Try
                ' EPPlus needs a license context set before the first ExcelPackage is created.
                ' ExcelPackage.LicenseContext = OfficeOpenXml.LicenseContext.Commercial (EPPlus 5+ only; 4.5.3.3 needs no licence declaration)

                Dim cols() As String = {"ColTercero", "ColFilial", "ColSaldoSistema", "ColConciliado", "ColDiferencia", "ColAplicacion", "ColAjustado", "ColMotivo"}
                Dim titulos() As String = {"TERCERO", "FILIAL", "SALDO SISTEMA", "SALDO CONCILIADO", "DIFERENCIA", "APLICACIÓN", "SALDO AJUSTADO", "MOTIVO"}
                Dim azulOscuro As Color = Color.FromArgb(9, 132, 227)
                Dim gris As Color = Color.FromArgb(214, 224, 237)

                Using excel As New ExcelPackage()
                    Dim hoja As ExcelWorksheet = excel.Workbook.Worksheets.Add("RelAnalitica")
                    hoja.View.ShowGridLines = False

                    'Encabezado empresa y título del reporte
                    hoja.Cells(1, 1, 1, cols.Length).Merge = True
                    hoja.Cells(1, 1).Value = NetVariables.GLb_NombreEmpresa
                    hoja.Cells(1, 1).Style.Font.Size = 14
                    hoja.Cells(1, 1).Style.Font.Bold = True
                    hoja.Cells(1, 1).Style.Fill.PatternType = OfficeOpenXml.Style.ExcelFillStyle.Solid
                    hoja.Cells(1, 1).Style.Fill.BackgroundColor.SetColor(gris)
                    hoja.Cells(1, 1).Style.HorizontalAlignment = OfficeOpenXml.Style.ExcelHorizontalAlignment.Center

                    hoja.Cells(2, 1, 2, cols.Length).Merge = True
                    hoja.Cells(2, 1).Value = "RELACIÓN ANALÍTICA DE " & GenRubro & " — " & NombreMes(GenMes) & " " & GenEjercicio
                    hoja.Cells(2, 1).Style.Font.Bold = True
                    hoja.Cells(2, 1).Style.HorizontalAlignment = OfficeOpenXml.Style.ExcelHorizontalAlignment.Center

                    'Encabezados de columna
                    Dim rowHeader As Integer = 4
                    For iCol As Integer = 0 To cols.Length - 1
                        hoja.Cells(rowHeader, iCol + 1).Value = titulos(iCol)
                    Next
                    hoja.Cells(rowHeader, 1, rowHeader, cols.Length).Style.Font.Bold = True
                    hoja.Cells(rowHeader, 1, rowHeader, cols.Length).Style.Font.Color.SetColor(Color.White)
                    hoja.Cells(rowHeader, 1, rowHeader, cols.Length).Style.Fill.PatternType = OfficeOpenXml.Style.ExcelFillStyle.Solid
                    hoja.Cells(rowHeader, 1, rowHeader, cols.Length).Style.Fill.BackgroundColor.SetColor(azulOscuro)

                    'Datos (cifras como número para que sumen, negativas en rojo)
                    Dim rowExcel As Integer = rowHeader + 1
                    For Each Fila As DataGridViewRow In Grid.Rows
                        If Fila.IsNewRow Then Continue For
                        For iCol As Integer = 0 To cols.Length - 1
                            Dim valor = Fila.Cells(cols(iCol)).Value
                            If valor Is Nothing Then valor = ""
                            ' Indices 2 to 6 of cols are the amount columns (system, conciliado,
                            ' difference, offset, adjusted). They are written as numbers through
                            ' ANum so Excel can sum them. Blank amounts stay empty text instead of
                            ' 0. These bounds must change if cols is reordered.
                            If iCol >= 2 And iCol <= 6 And valor.ToString() <> "" Then
                                hoja.Cells(rowExcel, iCol + 1).Value = ANum(valor)
                                hoja.Cells(rowExcel, iCol + 1).Style.Numberformat.Format = "#,##0.00;[Red]-#,##0.00"
                            Else
                                hoja.Cells(rowExcel, iCol + 1).Value = valor.ToString()
                            End If
                        Next
                        hoja.Cells(rowExcel, 1, rowExcel, cols.Length).Style.Font.Size = 9.5
                        rowExcel += 1
                    Next

                    'Anchos de columna
                    hoja.Column(1).Width = 48
                    ' The loop also sizes the last column, so the following line overrides the
                    ' motive column's width with 40.
                    For iCol As Integer = 2 To cols.Length
                        hoja.Column(iCol).Width = 16
                    Next
                    hoja.Column(cols.Length).Width = 40

                    ' Freezes the rows above the first data row and the name column, so headers
                    ' and names stay visible while scrolling.
                    hoja.View.FreezePanes(rowHeader + 1, 2)

                    ' Any failure while building or writing the file goes to the Catch, which
                    ' resets the cursor and shows the message.
                    excel.SaveAs(New System.IO.FileInfo(Sav.FileName))
                End Using

                Cursor = Cursors.Default
                MsgBox("Archivo exportado correctamente:" & vbCrLf & Sav.FileName, vbInformation, "Exportar Excel")
            Catch ex As Exception
                Cursor = Cursors.Default
                MsgBox(ex.Message, vbCritical, "Error al exportar Excel")
            End Try
        End If
    End Sub

End Class
