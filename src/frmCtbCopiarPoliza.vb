' Lets the user pick a source póliza by company, series, date and number, shows its header and
' detail lines in the grid with totals, and then either copies it or desactualiza it, depending on
' ChkCopiar and ChkDesactualizar. Losing focus on DpFecha0 drives the lookup. It calls
' MuestraPoliza, which fills the header and then MuestraPolizaDet for the lines, and then
' pre-fills the destination fields from the source. Unless desactualizing, ValidaSerie then
' proposes the next folio of the destination series. CmdAceptar_Click builds both keys with
' FormaPoliza and re-checks that the source exists before calling SP_Copiar_Poliza or
' SP_DesactualizaPoliza. The shared BtnCancelar flag, set while the mouse is over Cancel or Exit,
' makes the focus-lost handlers skip their lookups, and Inicializa returns the form to its empty
' state.
Imports System.Data.SqlClient
Public Class frmCtbCopiarPoliza
    Dim EstatusSerie As String
    Dim FechaSerieIni As Date
    Dim FechaSerieFin As Date
    ''' <summary>
    ''' Next folio proposed by ValidaSerie: the series' stored Folio plus one, zero-padded to six
    ''' digits.
    ''' </summary>
    Dim FolioAutomatico As String
    Dim SerieAutomatica As Boolean
    ''' <summary>
    ''' NumDebe, NumHaber, TotDebe, TotHaber and NumAsientos are reset and recomputed on every call
    ''' to MuestraPolizaDet, so they always describe the lines currently shown in the grid.
    ''' </summary>
    Dim NumDebe As Integer
    Dim NumHaber As Integer
    Dim TotDebe As Double
    Dim TotHaber As Double
    Dim NumAsientos As Integer
    ''' <summary>
    ''' Id_Empresa1 and Fecha are refreshed each time the destination is copied from the source;
    ''' Fecha uses the yyyy/MM/dd form.
    ''' </summary>
    Dim Id_Empresa1 As String
    Dim Fecha As String
    Dim Transa As SqlTransaction
    ''' <summary>
    ''' Styles columns by name, so each name used here must exist in the grid or the call throws;
    ''' Load runs it first, before any rows are added.
    ''' </summary>
    Private Sub FormateaGrid()
        Grid.Columns("ColRen").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColCuentaCtb").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColNombreCuentaCtb").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColDebe").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColHaber").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColConcepto").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColRen").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears both source and destination inputs whenever the form closes, including the close that
    ''' follows a successful desactualización in CERRAR mode.
    ''' </summary>
    Private Sub frmCtbCopiarPoliza_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Inicializa()
    End Sub
    ''' <summary>
    ''' Load first puts the global company into CboEmpresa0; if the key built from the current
    ''' source fields names an existing póliza, it is shown straight away, otherwise the form is
    ''' reset and the combos are filled.
    ''' </summary>
    Private Sub frmCtbCopiarPoliza_Load(sender As Object, e As EventArgs) Handles Me.Load
        On Error GoTo L0
        Dim Poliza As String

        FormateaGrid()
        CboEmpresa0.Text = Glb_Id_Empresa

        ' Key is built from the company, the date as yyyyMMdd, the series and the number, with an
        ' empty second argument and Nothing as the last one; CmdAceptar_Click and
        ' DpFecha0_LostFocus build it the same way.
        Poliza = FormaPoliza(CboEmpresa0.Text, "", Format(DpFecha0.Value, "yyyyMMdd"), CboSerie0.Text, TxtNumero0.Text, Nothing)
        ' The ExistePoliza result is treated as a count, so any value of 1 or more counts as
        ' found.
        If ExistePoliza(Poliza) >= 1 Then
            ' Reuses the focus-lost handler, so the póliza is displayed and the destination is
            ' pre-filled exactly as after manual entry.
            DpFecha0_LostFocus(sender, e)
        Else
            Inicializa()
            pubRellenarCboEmpresas(CboEmpresa0, False)
            CboEmpresa0.Enabled = False
            ' In this branch the company comes from the main window's selector and the combo is
            ' locked, overriding Glb_Id_Empresa set above.
            CboEmpresa0.Text = Trim(MdiPrincipal.CboEmpresas.Text)
            pubRellenarCboSeries(CboSerie0, Trim(CboEmpresa0.Text), False, CboSerie0.Text)
        End If
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error al Cargar")
    End Sub
    Private Sub frmCtbCopiarPoliza_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        ' The grid takes whatever height the three frames and a 40-pixel margin leave; for
        ' example, a form 600 high with frames of 100, 120 and 60 gives 600-100-120-60-40 = 280.
        ' Any error while resizing is ignored.
        Grid.Height = Me.Height - FramePolizaOrigen.Height - FramePolizaDestino.Height - FrameAcciones.Height - 40
    End Sub
    ''' <summary>
    ''' Returns True only when the header row is found; it then fills the source controls and the
    ''' window title and loads the detail lines. A missing row or any error returns False, which
    ''' makes DpFecha0_LostFocus clear the grid.
    ''' </summary>
    Private Function MuestraPoliza(Poliza As String) As Boolean
        On Error GoTo L0
        Dim Clausula As String
        'Muestra la poliza en Captura 
        Clausula = ""
        Clausula = Clausula & " Select Poliza,"
        Clausula = Clausula & " id_Empresa,   "
        Clausula = Clausula & " Serie,        "
        Clausula = Clausula & " Numero,       "
        Clausula = Clausula & " Fecha,        "
        Clausula = Clausula & " Estatus,      "
        Clausula = Clausula & " Cifra,        "
        Clausula = Clausula & " Concepto,     "
        Clausula = Clausula & " NomCheque,    "
        Clausula = Clausula & " ImpCheque,    "
        Clausula = Clausula & " Referencia,   "
        Clausula = Clausula & " AutoNumSuc,   "
        Clausula = Clausula & " Usuario,      "
        Clausula = Clausula & " FechaCap,     "
        Clausula = Clausula & " Fum           "
        Clausula = Clausula & " From Polizas  "
        Clausula = Clausula & " Where Poliza  = @Poliza   "
        MuestraPoliza = False
        Dim Cmd As New SqlCommand(Clausula, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Poliza", Poliza)
        Dim RsPoliza As SqlDataReader = Cmd.ExecuteReader
        Me.Cursor = Cursors.WaitCursor
        If Not RsPoliza.HasRows Then
            Me.Cursor = Cursors.Default
            MsgBox("La Póliza '" & Poliza & "' no ha sido localizada en el Sistema.", MsgBoxStyle.Critical, "Poliza : " & sPoliza(Poliza) & " No Existe.")
            RsPoliza.Close()
            RsPoliza = Nothing
            Return False
        End If
        RsPoliza.Read()
        Me.Text = "Poliza de " & Trim(RsPoliza.Item("id_empresa"))
        Me.Text = Me.Text & " [" & Trim(RsPoliza.Item("poliza")) & "]"
        CboEmpresa0.Text = RsPoliza.Item("Id_empresa")
        CboSerie0.Text = RsPoliza.Item("Serie")
        ' Number is zero-padded to six digits, e.g. 42 becomes 000042, matching what
        ' TxtNumero0_LostFocus produces.
        TxtNumero0.Text = String.Format("{0:000000}", RsPoliza.Item("Numero"))
        ' The date is formatted to its general string and converted back implicitly on assignment
        ' to the picker.
        DpFecha0.Value = Format(RsPoliza.Item("Fecha"), "")
        TxtConcepto0.Text = Trim(RsPoliza.Item("Concepto"))
        ' The reader is closed before MuestraPolizaDet runs, because that method opens another
        ' reader on the same Glb_cnnServer connection.
        RsPoliza.Close()
        RsPoliza = Nothing
        Me.Cursor = Cursors.Default
        MuestraPolizaDet(Poliza)
        Return True
L0:
        ' Error path: close the reader if one was opened and restore the cursor; the return value
        ' stays False.
        If RsPoliza IsNot Nothing Then RsPoliza.Close()
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.Information, "Error ( MuestraPoliza )")
        Exit Function
    End Function
    ''' <summary>
    ''' Joins the detail lines with the accounts catalog on both account and company, so a line
    ''' whose account is missing from CuentasCtb for that company is not shown. Lines are listed in
    ''' Renglon order, followed by a totals row.
    ''' </summary>
    Private Sub MuestraPolizaDet(Poliza As String)
        On Error GoTo L0
        Dim Clausula As String
        NumDebe = 0
        NumHaber = 0
        TotDebe = 0
        TotHaber = 0
        NumAsientos = 0

        Clausula = ""
        Clausula = Clausula & " Select C.Nombre,  "
        Clausula = Clausula & " PD.id_empresa,    "
        Clausula = Clausula & " PD.id_Sucursal,    "
        Clausula = Clausula & " PD.id_cuentaCtb,  "
        Clausula = Clausula & " Renglon,          "
        Clausula = Clausula & " Debe,             "
        Clausula = Clausula & " Haber,            "
        Clausula = Clausula & " Concepto,         "
        Clausula = Clausula & " Referencia,       "
        Clausula = Clausula & " AutonumSuc        "
        Clausula = Clausula & " From PolizasDet PD,   "
        Clausula = Clausula & " CuentasCtb C          "
        Clausula = Clausula & " Where C.id_cuentactb  = PD.id_cuentactb       "
        Clausula = Clausula & " And C.id_empresa      = PD.id_empresa         "
        Clausula = Clausula & " And Poliza            = @Poliza      "
        Clausula = Clausula & " Order By Renglon                              "
        Grid.Rows.Clear()
        Me.Cursor = Cursors.WaitCursor
        Dim Cmd As New SqlCommand(Clausula, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Poliza", Poliza)
        Dim RsPoliza As SqlDataReader = Cmd.ExecuteReader
        If RsPoliza.HasRows Then
            Do While RsPoliza.Read
                ' Values are positional: line, account, branch, account name, debit, credit,
                ' concept. They must follow the grid's column order.
                Grid.Rows.Add(Trim(RsPoliza.Item("Renglon")), _
                Trim(RsPoliza.Item("Id_cuentactb")), _
                Trim(RsPoliza.Item("Id_Sucursal")), _
                Trim(RsPoliza.Item("Nombre")), _
                FormatNumber(RsPoliza.Item("debe"), 2), _
                FormatNumber(RsPoliza.Item("haber"), 2), Trim(RsPoliza.Item("Concepto")))
                ' A line with a nonzero Debe counts as a debit line; every other line, including
                ' one with zero on both sides, counts as a credit line.
                If RsPoliza.Item("Debe") <> 0 Then
                    NumDebe = NumDebe + 1
                Else
                    NumHaber = NumHaber + 1
                End If
                TotDebe = TotDebe + RsPoliza.Item("Debe")
                TotHaber = TotHaber + RsPoliza.Item("Haber")
                NumAsientos = NumAsientos + 1
            Loop
            ' Totals row: the first cell holds the line count. For example, three lines with Debe
            ' 100, 0, 0 and Haber 0, 60, 40 give 3, TOTALES:, 100.00, 100.00, with NumDebe 1 and
            ' NumHaber 2.
            Grid.Rows.Add(NumAsientos, "TOTALES:", "", "", FormatNumber(TotDebe, 2), FormatNumber(TotHaber, 2))
            Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow
            RsPoliza.Close()
            RsPoliza = Nothing
            Me.Cursor = Cursors.Default
        Else
            RsPoliza.Close()
            RsPoliza = Nothing
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Exit Sub
L0:
        If RsPoliza IsNot Nothing Then RsPoliza.Close()
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( MuestraPolizaDet )")
    End Sub
    ''' <summary>
    ''' Only checks that the destination company, series and number are not blank, stopping at the
    ''' first gap and moving focus to a field; the series itself is checked by ValidaSerie.
    ''' </summary>
    Private Function Valida_Poliza(Poliza As String) As Boolean
        On Error Resume Next
        Valida_Poliza = False
        If Trim(CboEmpresa1.Text) = "" Then
            MsgBox("Debe seleccionar la empresa para generar la poliza.", MsgBoxStyle.Exclamation, "Falta Empresa")
            CboEmpresa1.Focus()
            Exit Function
        End If
        If Trim(CboSerie1.Text) = "" Then
            MsgBox("Debe especificar alguna serie de poliza existente en el catalogo de polizas.", MsgBoxStyle.Exclamation, "Falta Serie de Polizas")
            CboSerie1.Focus()
            Exit Function
        End If
        If Trim(TxtNumero1.Text) = "" Then
            MsgBox("Debe especificar un número el numero de la Póliza para la serie Contable.", MsgBoxStyle.Exclamation, "Falta el Numero de Póliza")
            CboSerie1.Focus()
            Exit Function
        End If
        Valida_Poliza = True
    End Function
    ''' <summary>
    ''' Accepts the destination series only if it exists for the destination company, is not marked
    ''' as external and is ACTIVO, and only then writes the next folio into TxtNumero1. Callers get
    ''' no result, and on any rejection TxtNumero1 keeps its previous text.
    ''' </summary>
    Private Sub ValidaSerie()

        On Error GoTo L0
        If Len(Trim(CboSerie1.Text)) = 0 Then
            MsgBox("La serie de la póliza no puede estar en blanco, debe seleccionar una serie de pólizas adecuada.", MsgBoxStyle.Critical, "Serie en Blanco")
            CboSerie1.Focus()
            Exit Sub
        End If
        Dim Clausula As String
        Clausula = ""
        Clausula = Clausula & " Select Serie, "
        Clausula = Clausula & " Externa,      "
        Clausula = Clausula & " Estatus,      "
        Clausula = Clausula & " Folio         "
        Clausula = Clausula & " From Series   "
        Clausula = Clausula & " Where id_empresa      = @IdEmpresa "
        Clausula = Clausula & " And Serie             = @Serie   "
        Glb_cnnServer.Dispose()
        Dim Cmd As New SqlCommand(Clausula, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@IdEmpresa", Trim(CboEmpresa1.Text))
        Cmd.Parameters.AddWithValue("@Serie", Trim(CboSerie1.Text))
        Dim RsSerie As SqlDataReader = Cmd.ExecuteReader
        If Not RsSerie.HasRows Then
            RsSerie.Close()
            RsSerie = Nothing
            MsgBox("La serie de la póliza registrada para la empresa '" & Trim(CboEmpresa1.Text) & "' no existe.",
                    MsgBoxStyle.Critical, "Serie de Póliza '" & CboSerie1.Text & "' No Existe.")
            CboSerie1.Focus()
            Exit Sub
        End If
        RsSerie.Read()
        ' Externa must equal SI exactly after trimming; any other value lets the series be used
        ' manually.
        If Trim(RsSerie.Item("externa")) = "SI" Then
            RsSerie.Close()
            RsSerie = Nothing
            MsgBox("Esta serie de póliza indica que solo puede provenir de un sistema externo (como Nómina), no puede utilizar esta serie de forma manual.",
                    MsgBoxStyle.Information, "Serie Externa")
            CboSerie1.Focus()
            Exit Sub
        End If
        ' Any status other than exactly ACTIVO rejects the series.
        If Trim(RsSerie.Item("Estatus")) <> "ACTIVO" Then
            RsSerie.Close()
            RsSerie = Nothing
            MsgBox("Esta serie de póliza no presenta un Estatus ACTIVO, no es posible generar Poliza.",
                    MsgBoxStyle.Information, "Serie de Polizas Contables INACTIVA")
            CboSerie1.Focus()
            Exit Sub
        End If
        ' Folio plus one, padded to six digits: a stored Folio of 127 proposes 000128.
        FolioAutomatico = String.Format("{0:000000}", CLng(RsSerie.Item("folio") + 1))
        TxtNumero1.Text = FolioAutomatico
        RsSerie.Close()
        RsSerie = Nothing
        Exit Sub
L0:
        If RsSerie IsNot Nothing Then RsSerie.Close()
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( CopiaroDesactualizarPoliza )")
    End Sub

    ''' <summary>
    ''' Works inside the transaction it is given. It reads the source header, inserts the
    ''' destination header with Inserta_PolizasCapturaOFI, then inserts every source line with
    ''' Inserta_PolizasCapturaDetOFI. It returns False as soon as the header is missing, there are
    ''' no lines, or an insert reports 0 or less; undoing earlier inserts is left to whoever owns
    ''' the transaction.
    ''' </summary>
    Private Function GrabaEnPolizasCaptura(ByRef Poliza As String, ByRef Poliza1 As String, ByVal Transa As SqlTransaction) As Boolean
        Dim Clausula As String
        Dim Cmd As New SqlCommand
        Clausula = "SELECT * FROM polizas WHERE poliza = @Poliza"
        Cmd = New SqlCommand(Clausula, Glb_cnnServer) With {.Transaction = Transa}
        Cmd.Parameters.AddWithValue("@Poliza", Poliza)
        Dim RsTPoliza As SqlDataReader = Cmd.ExecuteReader
        GrabaEnPolizasCaptura = False
        If Not RsTPoliza.HasRows Then
            RsTPoliza.Close()
            RsTPoliza = Nothing
            GrabaEnPolizasCaptura = False
            MsgBox("La Póliza '" & Poliza & "' No Ha Sido Localizada en la Base de Datos.", MsgBoxStyle.Critical, "Poliza : " & sPoliza(Poliza) & " No Existe.")
            Exit Function
        End If
        RsTPoliza.Read()
        ' The destination number goes through CInt, so leading zeros are dropped (000128 becomes
        ' 128), and the period is yyyyMM of the destination date. Totals, cheque data, cifra and
        ' origin fields come from the source header, the status is AGREGAR, and a null
        ' MovimientoOrigen becomes an empty string.
        If Inserta_PolizasCapturaOFI(Trim(RsTPoliza!id_empresa), Format(DpFecha1.Value, "yyyy/MM/dd"), Trim(CboSerie1.Text),
        CStr(CInt(TxtNumero1.Text)), Poliza1, Format(DpFecha1.Value, "yyyyMM"), CStr(RsTPoliza!renglones), Trim(txtConcepto1.Text), CStr(RsTPoliza!debe), CStr(RsTPoliza!haber),
        Trim(Glb_Usuario), Format(Date.Today, "yyyy/MM/dd"), "AGREGAR", CStr(RsTPoliza!nomcheque), CStr(RsTPoliza!impcheque), CStr(RsTPoliza!cifra),
        Format(Now, "yyyy/MM/dd HH:mm:ss"), Poliza1, "", "0", CStr(IIf(IsDBNull(RsTPoliza!MovimientoOrigen), "", RsTPoliza!MovimientoOrigen)), CStr(RsTPoliza!tablaOrigen), Transa) <= 0 Then
            RsTPoliza.Close()
            GrabaEnPolizasCaptura = False
            Exit Function
        End If
        Dim Clausula2 As String = ""
        Clausula2 = Clausula2 & " Select C.Nombre,  "
        Clausula2 = Clausula2 & " PD.id_empresa,    "
        Clausula2 = Clausula2 & " PD.id_Sucursal,    "
        Clausula2 = Clausula2 & " PD.id_cuentaCtb,  "
        Clausula2 = Clausula2 & " PD.Renglon As Renglon,"
        Clausula2 = Clausula2 & " Debe,             "
        Clausula2 = Clausula2 & " Haber,            "
        Clausula2 = Clausula2 & " Concepto,         "
        Clausula2 = Clausula2 & " Referencia,       "
        Clausula2 = Clausula2 & " AutonumSuc        "
        Clausula2 = Clausula2 & " From PolizasDet PD,   "
        Clausula2 = Clausula2 & " CuentasCtb C          "
        Clausula2 = Clausula2 & " Where C.id_cuentactb  = PD.id_cuentactb       "
        Clausula2 = Clausula2 & " And C.id_empresa      = PD.id_empresa         "
        Clausula2 = Clausula2 & " And Poliza            = @Poliza      "
        Clausula2 = Clausula2 & " Order By PD.Renglon    "
        Dim Cmd2 As New SqlCommand(Clausula2, Glb_cnnServer) With {.Transaction = Transa}
        Cmd2.Parameters.AddWithValue("@Poliza", Poliza)
        Dim RsPolizaDet As SqlDataReader = Cmd2.ExecuteReader
        GrabaEnPolizasCaptura = False
        If Not RsPolizaDet.HasRows Then
            RsPolizaDet.Close()
            RsPolizaDet = Nothing
            GrabaEnPolizasCaptura = False
            RsTPoliza.Close()
            MsgBox("La Póliza '" & Poliza & "' No Tiene Renglones en la Base de Datos.", MsgBoxStyle.Critical, "Poliza Sin Renglones.")
            Exit Function
        Else
            Do While RsPolizaDet.Read()
                ' Builds one comma-separated value list in a fixed order that the insert routine
                ' relies on. Text values are quoted and escaped by TextoSql, the account, name and
                ' concept appear twice, and Debe and Haber are appended unquoted.
                Dim strInsert As String = ""
                strInsert = strInsert & "'" & TextoSql(Trim(RsTPoliza!id_empresa)) & "',"
                strInsert = strInsert & "'" & TextoSql(Trim(RsPolizaDet!id_sucursal)) & "',"
                strInsert = strInsert & "'" & Format(DpFecha1.Value, "yyyy/MM/dd") & "',"
                strInsert = strInsert & "'" & TextoSql(Trim(CboSerie1.Text)) & "',"
                strInsert = strInsert & "'" & CStr(CInt(TxtNumero1.Text)) & "',"
                strInsert = strInsert & "'" & TextoSql(Poliza1) & "',"
                strInsert = strInsert & "'" & TextoSql(Trim(RsPolizaDet!Renglon)) & "',"
                strInsert = strInsert & "'" & Format(DpFecha1.Value, "yyyyMM") & "',"
                strInsert = strInsert & "'" & TextoSql(RsPolizaDet!id_cuentactb) & "',"
                strInsert = strInsert & "'" & TextoSql(RsPolizaDet!nombre) & "',"
                strInsert = strInsert & "'" & TextoSql(RsPolizaDet!concepto) & "',"
                strInsert = strInsert & "'" & TextoSql(RsPolizaDet!id_cuentactb) & "',"
                strInsert = strInsert & "'" & TextoSql(RsPolizaDet!nombre) & "',"
                strInsert = strInsert & "'" & TextoSql(RsPolizaDet!concepto) & "',"
                strInsert = strInsert & "" & RsPolizaDet!debe & ","
                strInsert = strInsert & "" & RsPolizaDet!haber & ","
                ' A reference equal to the source key is replaced by the new key, so a line that
                ' pointed to its own póliza points to the copy; any other reference is kept.
                If Trim(RsPolizaDet!referencia) <> Poliza Then
                    strInsert = strInsert & "'" & TextoSql(Trim(RsPolizaDet!Referencia)) & "',"
                Else
                    strInsert = strInsert & "'" & TextoSql(Poliza1) & "',"
                End If
                ' The list always ends with an empty quoted value.
                strInsert = strInsert & "''"
                If Inserta_PolizasCapturaDetOFI(strInsert, Transa) <= 0 Then
                    RsPolizaDet.Close()
                    RsTPoliza.Close()
                    GrabaEnPolizasCaptura = False
                    Exit Function
                End If
            Loop
            RsTPoliza.Close()
            RsTPoliza = Nothing
            RsPolizaDet.Close()
            RsPolizaDet = Nothing
            GrabaEnPolizasCaptura = True
        End If
    End Function
    ''' <summary>
    ''' Turns Nothing or DBNull into an empty string and doubles single quotes so the value can sit
    ''' inside a quoted SQL literal; for example, a'b becomes a''b.
    ''' </summary>
    Private Shared Function TextoSql(ByVal Valor As Object) As String
        If Valor Is Nothing OrElse IsDBNull(Valor) Then Return ""
        Return CStr(Valor).Replace("'", "''")
    End Function
    ''' <summary>
    ''' Validates the destination only when copying, confirms the source key exists, then runs the
    ''' stored-procedure wrapper for the chosen action. A False result shows a rollback message and
    ''' leaves the form as it was.
    ''' </summary>
    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        On Error GoTo L0
        Dim Poliza As String
        Dim Poliza1 As String
        Dim Clausula As String
        Dim RsTPoliza As SqlDataReader
        Dim cmd As New SqlCommand

        Poliza = FormaPoliza(CboEmpresa0.Text, "", Format(DpFecha0.Value, "yyyyMMdd"), CboSerie0.Text, TxtNumero0.Text, Nothing)
        Poliza1 = FormaPoliza(CboEmpresa1.Text, "", Format(DpFecha1.Value, "yyyyMMdd"), CboSerie1.Text, TxtNumero1.Text, Nothing)
        If ChkCopiar.Checked = True Then
            If Not Valida_Poliza(Poliza1) Then Exit Sub
        End If
        Clausula = "SELECT * FROM polizas WHERE poliza = @Poliza"
        cmd = New SqlCommand(Clausula, Glb_cnnServer)
        cmd.Parameters.AddWithValue("@Poliza", Poliza)
        RsTPoliza = cmd.ExecuteReader

        ' A missing source stops here, before the wait cursor is set, and moves focus back to the
        ' source company.
        If Not RsTPoliza.HasRows Then
            RsTPoliza.Close()
            RsTPoliza = Nothing
            MsgBox("La Póliza '" & Poliza & "' No Ha Sido Localizada en la Base de Datos.", MsgBoxStyle.Critical, "Poliza : " & sPoliza(Poliza) & " No Existe.")
            CboEmpresa0.Focus()
            Exit Sub
        End If
        RsTPoliza.Close()
        RsTPoliza = Nothing
        Me.Cursor = Cursors.WaitCursor
        If ChkCopiar.Checked = True Then
            ' The destination date goes in as the picker's displayed text, not as a formatted
            ' value.
            If Not SP_Copiar_Poliza(CboEmpresa1.Text.Trim, Poliza, txtConcepto1.Text.Trim, DpFecha1.Text) Then
                Me.Cursor = Cursors.Default
                MsgBox("No Se Ha Completado Correctamente el Procedimiento Debido a Un Error, Revise el Error y Trate de Nuevo la Operación.", MsgBoxStyle.Critical, "Roll Back con Poliza '" & sPoliza(Poliza) & ".")
                Exit Sub
            End If
            Inicializa()
        Else
            ' Uses the destination company, which the ChkDesactualizar handler has set equal to
            ' the source company.
            If Not SP_DesactualizaPoliza(CboEmpresa1.Text.Trim, Poliza) Then
                Me.Cursor = Cursors.Default
                MsgBox("No Se Ha Completado Correctamente el Procedimiento Debido a Un Error, Revise el Error y Trate de Nuevo la Operación.", MsgBoxStyle.Critical, "Roll Back con Poliza '" & sPoliza(Poliza) & ".")
                Exit Sub
            End If

            Me.Cursor = Cursors.Default
            MsgBox("La póliza '" & Poliza & "' fue Desactualizada Correctamente.", MsgBoxStyle.Information, "La Poliza : " & sPoliza(Poliza) & " fue Desactualizada")
            ' When TxtAccion holds CERRAR, DesactualizoPoliza is set to True before closing, so
            ' the outcome is visible after the form is gone; otherwise the form resets for another
            ' póliza.
            If Trim(TxtAccion.Text) = "CERRAR" Then
                DesactualizoPoliza = True
                Me.Close()
            Else
                Inicializa()
            End If

        End If
        Me.Cursor = Cursors.Default

        Exit Sub
L0:
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( CopiaroDesActualizarPoliza )")
    End Sub
    Private Sub TxtNumero0_GotFocus(sender As Object, e As EventArgs) Handles TxtNumero0.GotFocus
        pubResalta(TxtNumero0)
    End Sub
    ''' <summary>
    ''' Main lookup trigger. It is skipped while BtnCancelar is set, so heading for Cancel or Exit
    ''' causes no query or message, and it is also skipped when the number is blank.
    ''' </summary>
    Private Sub DpFecha0_LostFocus(sender As Object, e As EventArgs) Handles DpFecha0.LostFocus
        Dim Poliza As String

        If Not BtnCancelar Then
            If Trim(TxtNumero0.Text) <> "" Then
                'Descripcion de la Póliza
                Poliza = FormaPoliza(CboEmpresa0.Text, "", Format(DpFecha0.Value, "yyyyMMdd"), CboSerie0.Text, TxtNumero0.Text, Nothing)
                ' A failed lookup clears the grid and leaves Aceptar as the change handlers last
                ' set it, which is disabled.
                If MuestraPoliza(Poliza) = False Then
                    Grid.Rows.Clear()
                    Exit Sub
                End If
                'Asigna la informacion de la poliza de Origen a la de Destino
                CboEmpresa1.Text = CboEmpresa0.Text
                CboSerie1.Text = CboSerie0.Text
                DpFecha1.Value = DpFecha0.Value
                txtConcepto1.Text = TxtConcepto0.Text
                Id_Empresa1 = CboEmpresa1.Text
                Fecha = Format(DpFecha1.Value, "yyyy/MM/dd")
                ' For desactualizar the destination keeps the source number; for copying,
                ' ValidaSerie proposes the next folio of the series.
                If ChkDesactualizar.Checked = True Then
                    TxtNumero1.Text = TxtNumero0.Text
                Else
                    ValidaSerie()
                End If
                CmdAceptar.Enabled = True
                CmdCancela.Enabled = True
                CmdAceptar.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Pads the folio to six digits (7 becomes 000007) and turns any non-numeric text into 000000.
    ''' Because this changes the text, TxtNumero0_TextChanged fires and disables Aceptar until the
    ''' next lookup.
    ''' </summary>
    Private Sub TxtNumero0_LostFocus(sender As Object, e As EventArgs) Handles TxtNumero0.LostFocus
        'Da formato al numero del folio de la poliza
        If Not BtnCancelar Then
            If Trim(TxtNumero0.Text) <> "" Then
                If Not IsNumeric(TxtNumero0.Text) Then
                    TxtNumero0.Text = "000000"
                    Exit Sub
                End If
                TxtNumero0.Text = String.Format("{0:000000}", CLng(TxtNumero0.Text))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Re-copies the source into the destination on every toggle. When checked, the destination
    ''' keeps the source number and its frame is disabled so it cannot be edited; when unchecked, a
    ''' new folio is proposed and the frame is editable again.
    ''' </summary>
    Private Sub OpcionDesactualizar_CheckedChanged(sender As Object, e As EventArgs) Handles ChkDesactualizar.CheckedChanged
        CboEmpresa1.Text = CboEmpresa0.Text
        CboSerie1.Text = CboSerie0.Text
        DpFecha1.Value = DpFecha0.Value
        txtConcepto1.Text = TxtConcepto0.Text
        Id_Empresa1 = CboEmpresa1.Text
        Fecha = Format(DpFecha1.Value, "yyyy/MM/dd")
        If ChkDesactualizar.Checked = True Then
            TxtNumero1.Text = TxtNumero0.Text
            FramePolizaDestino.Enabled = False
            Exit Sub
        Else
            ValidaSerie()
            FramePolizaDestino.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Any change to the source company, number or series invalidates what is displayed: the grid
    ''' is emptied and Aceptar stays disabled until a lookup succeeds again.
    ''' </summary>
    Private Sub CboEmpresa0_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboEmpresa0.SelectedIndexChanged
        Grid.Rows.Clear()
        CmdAceptar.Enabled = False
    End Sub
    Private Sub TxtNumero0_TextChanged(sender As Object, e As EventArgs) Handles TxtNumero0.TextChanged
        Grid.Rows.Clear()
        CmdAceptar.Enabled = False
    End Sub
    Private Sub CboSerie0_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboSerie0.SelectedIndexChanged
        Grid.Rows.Clear()
        CmdAceptar.Enabled = False
    End Sub
    Private Sub CboSucursal0_SelectedIndexChanged(sender As Object, e As EventArgs)
        Grid.Rows.Clear()
        CmdAceptar.Enabled = False
    End Sub
    ''' <summary>
    ''' Proposes a fresh destination folio when copying is turned on, unless the pointer is over
    ''' Cancel or Exit.
    ''' </summary>
    Private Sub ChkCopiar_CheckedChanged(sender As Object, e As EventArgs) Handles ChkCopiar.CheckedChanged
        If BtnCancelar Then Exit Sub
        If ChkCopiar.Checked = True Then
            ValidaSerie()
        End If
    End Sub

    Private Sub CmdCancela_Click(sender As Object, e As EventArgs) Handles CmdCancela.Click
        MsgBox("La Accion se ha Cancelado", MsgBoxStyle.Information, "Accion Cancelada")
        Inicializa()
    End Sub
    ''' <summary>
    ''' Clears both the source and destination number, series and concept, resets the source date to
    ''' today and clears TxtAccion. The company combos, the destination date and the check boxes
    ''' keep their values.
    ''' </summary>
    Private Sub Inicializa()
        CmdAceptar.Enabled = False
        CmdCancela.Enabled = False
        Grid.Rows.Clear()
        TxtNumero0.Text = ""
        CboSerie0.SelectedIndex = -1
        DpFecha0.Value = Date.Today
        TxtConcepto0.Text = ""
        TxtNumero1.Text = ""
        CboSerie1.SelectedIndex = -1
        txtConcepto1.Text = ""
        TxtAccion.Text = ""
    End Sub
    ''' <summary>
    ''' The focus-lost events of the source fields fire before the button's click, so this flag, set
    ''' on enter or hover and cleared on leave, is what lets those handlers skip their lookups when
    ''' Cancel is being clicked.
    ''' </summary>
    Private Sub CmdCancelar_MouseEnter(sender As Object, e As EventArgs) Handles CmdCancela.MouseEnter
        BtnCancelar = True
    End Sub
    Private Sub CmdCancelar_MouseHover(sender As Object, e As EventArgs) Handles CmdCancela.MouseHover
        BtnCancelar = True
    End Sub
    Private Sub CmdCancelar_MouseLeave(sender As Object, e As EventArgs) Handles CmdCancela.MouseLeave
        BtnCancelar = False
    End Sub
    ''' <summary>
    ''' Same flag for the Exit button, so closing the form does not first trigger a póliza lookup or
    ''' its error message.
    ''' </summary>
    Private Sub CmdSalir_MouseEnter(sender As Object, e As EventArgs) Handles CmdSalir.MouseEnter
        BtnCancelar = True
    End Sub
    Private Sub CmdSalir_MouseHover(sender As Object, e As EventArgs) Handles CmdSalir.MouseHover
        BtnCancelar = True

    End Sub
    Private Sub CmdSalir_MouseLeave(sender As Object, e As EventArgs) Handles CmdSalir.MouseLeave
        BtnCancelar = False
    End Sub
End Class
