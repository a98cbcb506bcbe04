' Lists the journal-entry lines posted to one ledger account in one year-month period, optionally
' limited to one branch, and sums their debits and credits. RellenaGrid runs the query from
' EstableceSql on the shared connection, adds one grid row per line, then appends a total row and
' a net-movement row. VerPoliza, RemuevePolizaDesactualizada and CalculaTotales rely on those two
' summary rows being the last rows of the grid. Removing an entry's rows after the copy dialog
' reports success is followed by CalculaTotales, which rewrites both summary rows from the
' remaining rows.
Imports System.Data.SqlClient
Imports Net.Data

Public Class FrmAnalisisAuxiliar
    Private Activar As Boolean
    Private Ejercicio As Integer
    Private Mes As Integer
    Private Poliza As String
    ''' <summary>
    ''' Running debit and credit sums for the rows read by RellenaGrid, reset to zero at the start
    ''' of each load.
    ''' </summary>
    Private Debe As Decimal
    Private Haber As Decimal
    ''' <summary>
    ''' Debe minus Haber. Its sign decides whether the net row shows the amount under the debit or
    ''' the credit column.
    ''' </summary>
    Private Movtoneto As Decimal
    Private Saldo As Decimal
    Private SaldoAnt As Decimal

    Private Sub FormateaGrid()
        ' Key columns get a pale shade and entry detail columns get yellow. Alignment centres
        ' identifiers and right-aligns amounts.
        Grid.Columns("ColVerPoliza").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColFecha").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColPoliza").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow

        Grid.Columns("ColDebe").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColHaber").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColConcepto").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColReferencia").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColBeneficiarioCheque").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColImporte").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColAutonumSuc").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColPolizaDet").DefaultCellStyle.BackColor = Color.Yellow

        Grid.Columns("ColVerPoliza").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFecha").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColAutonumSuc").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid.Columns("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColImporte").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub

    Private Sub frmAnalisisAuxiliar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VOficina.btnMostrar(cmdRefrescar)

        FormateaGrid()

        ' Fills the year list with the current year and the three before it, for example Y, Y-1,
        ' Y-2, Y-3.
        For i = 0 To 3
            CboEjercicioConsulta.Items.Add(Year(Date.Today) - i)
        Next

        Conexiones.pubRellenarCboSucursales(CboSucursal, True, Glb_TipoSucursales_Contabilidad)

        ' If the account box already has text when the form loads, the grid is filled at once
        ' using whatever the year and month boxes hold. Otherwise the period defaults to the
        ' current year and the two-digit current month.
        If Trim(TxtCuentaInicial.Text) <> "" Then
            RellenaGrid()
        Else
            CboEjercicioConsulta.Text = Year(Date.Today)
            CboMesConsulta.Text = Format(Month(Date.Today), "00")
        End If
    End Sub

    Private Sub frmAnalisisAuxiliar_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' Any failure while resizing is ignored, for example a computed tab height that is not
        ' allowed when the form is very small.
        On Error Resume Next
        SSTab.Height = (Me.Height - FrameAcciones.Height) - 40
    End Sub

    Private Sub TxtCuentaInicial_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCuentaInicial.LostFocus
        ' BtnCancelar is true while the mouse is over the exit button, so leaving the account box
        ' to click Salir skips the account-name lookup.
        If Not BtnCancelar Then
            If Trim(TxtCuentaInicial.Text) <> "" Then
                TxtNombreCuentaInicial.Text = TraeNomCuentaCtb(Trim(MdiPrincipal.CboEmpresas.Text), Trim(TxtCuentaInicial.Text))

            End If
        End If
    End Sub

    Private Sub CmdSalir_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseEnter
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseLeave
        BtnCancelar = False
    End Sub

    Private Sub BtnBuscaCuenta1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuscaCuenta1.Click
        ' Cleared first so that a dialog closed without a selection leaves it empty and the
        ' account boxes untouched. Errors raised by the dialog or by the lookup are swallowed.
        NumCuentaContable = ""
        On Error Resume Next
        FrmSelCuentaContable.ShowDialog()
        If Trim(NumCuentaContable) <> "" Then
            TxtCuentaInicial.Text = NumCuentaContable
            TxtNombreCuentaInicial.Text = TraeNomCuentaCtb(Trim(MdiPrincipal.CboEmpresas.Text), Trim(TxtCuentaInicial.Text))
        End If
    End Sub

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        ' Clearing the account box means a later load of this form instance takes the
        ' default-period branch instead of querying immediately.
        Grid.Rows.Clear()
        TxtCuentaInicial.Text = ""
        TxtNombreCuentaInicial.Text = ""
        Me.Close()
    End Sub

    Private Function EstableceSql() As String
        Dim Clausula As String

        Clausula = ""

        ' Detail lines are joined to their header entry through the WHERE clause on the entry id.
        ' Header columns supply the branch, cheque payee, cheque amount and capture date.
        Clausula = Clausula + " Select        "
        Clausula = Clausula + " P.Id_Empresa, "
        Clausula = Clausula + " P.Id_Sucursal,"
        Clausula = Clausula + " PD.Numero,    "
        Clausula = Clausula + " PD.Fecha,     "
        Clausula = Clausula + " PD.poliza,    "
        Clausula = Clausula + " PD.Serie,     "
        Clausula = Clausula + " PD.id_cuentactb,  "
        Clausula = Clausula + " PD.concepto,  "
        Clausula = Clausula + " PD.debe ,     "
        Clausula = Clausula + " PD.haber,     "
        Clausula = Clausula + " PD.referencia,"
        Clausula = Clausula + " PD.autonumsuc,"
        Clausula = Clausula + " P.Fechacap,   "
        Clausula = Clausula + " P.nomcheque,  "
        Clausula = Clausula + " P.folio_aclaracion,"
        Clausula = Clausula + " P.impcheque   "
        Clausula = Clausula + " From PolizasDet PD, Polizas P"
        Clausula = Clausula + " Where PD.Poliza       = P.poliza "

        Clausula = Clausula + " And P.id_empresa      = @Id_Empresa "

        If Trim(UCase(CboSucursal.Text)) <> "" And Trim(UCase(CboSucursal.Text)) <> "TODOS" And Trim(UCase(CboSucursal.Text)) <> "TODAS" Then
            Clausula = Clausula + " And P.id_sucursal      = @Id_Sucursal "
        End If

        Clausula = Clausula + " And PD.id_cuentactb   = @Id_CuentaCtb "
        ' The period is matched as the year text followed by the month text, so the month must be
        ' two digits ("03", not "3"), as the Load default gives.
        Clausula = Clausula + " And PD.periodo        = @Periodo "

        ' Chronological order, with series and number breaking ties within a date.
        Clausula = Clausula + " Order By PD.Fecha,    "
        Clausula = Clausula + " PD.Serie,     "
        Clausula = Clausula + " PD.numero     "

        Return Clausula
    End Function

    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    ''' <summary>
    ''' Public, so it can be run from Load, from the refresh button or from outside the form. Any
    ''' runtime error jumps to L0, which closes the reader and restores the cursor.
    ''' </summary>
    Public Sub RellenaGrid()
        On Error GoTo L0

        If Len(Trim(TxtCuentaInicial.Text)) = 0 Then
            MsgBox("Debes indicar la cuenta, verifica numero de cuenta contable", MsgBoxStyle.Exclamation, "Falta numero de cuenta contable")
            TxtCuentaInicial.Focus()
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        Dim Cmd As SqlCommand
        Dim Dr As SqlDataReader
        Dim Reg As Integer = 0

        Dim StrSql As String
        StrSql = EstableceSql()

        ' Implicit conversions. Non-numeric year or month text raises an error and ends the load
        ' through L0.
        Mes = CboMesConsulta.Text
        Ejercicio = CboEjercicioConsulta.Text

        Debe = 0
        Haber = 0

        Grid.Rows.Clear()
        Barra.Value = 0


        ' Uses the shared global connection, which must already be open. The reader is closed on
        ' both the normal path and the error path.
        Cmd = New SqlCommand(StrSql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Glb_Id_Empresa))
        Cmd.Parameters.AddWithValue("@Id_Sucursal", Trim(CboSucursal.Text))
        Cmd.Parameters.AddWithValue("@Id_CuentaCtb", Trim(TxtCuentaInicial.Text))
        Cmd.Parameters.AddWithValue("@Periodo", Trim(CboEjercicioConsulta.Text) + Trim(CboMesConsulta.Text))
        Dr = Cmd.ExecuteReader

        If Dr.HasRows Then
            While Dr.Read
                ' The values are positional and must follow the designer's column order. The
                ' trailing values fill the cells that DesactualizarPoliza later reads by name. A
                ' null in any trimmed column fails the string conversion and aborts the load with
                ' a message.
                Grid.Rows.Add("Ver", Format(Dr("Fecha"), "dd/MM/yyyy"), Dr("Id_Sucursal"), Trim(Dr("Serie")) + "-" + Trim(Dr("Numero")),
                              Trim(Dr("Concepto")), FormatNumber(Dr("Debe"), 2), FormatNumber(Dr("Haber"), 2), Trim(Dr("Referencia")),
                              Trim(Dr("NomCheque")), FormatNumber(Dr("ImpCheque"), 2), Trim(Dr("Autonumsuc")), Trim(Dr("Poliza")),
                              Format(Dr("Fecha"), "yyyy/MM/dd"), Trim(Dr("id_empresa")), Trim(Dr("id_sucursal")), Trim(Dr("Serie")), Trim(Dr("Numero")))
                Debe = Debe + Dr("Debe")
                Haber = Haber + Dr("Haber")
                Reg = Reg + 1
                ' Maximum is kept one above the count, so the bar only fills when the final
                ' assignment after the loop sets Value to Maximum.
                Barra.Value = Reg
                Barra.Maximum = Reg + 1
            End While
        End If

        ' The total row carries the line count in the second column and the debit and credit sums.
        Grid.Rows.Add("", Reg, "", "", "TOTAL :", FormatNumber(Debe, 2), FormatNumber(Haber, 2))

        Movtoneto = Debe - Haber
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightCyan

        ' A positive net goes under debit. Zero or negative goes under credit with its sign kept:
        ' debits 500 and credits 800 show -300.00 as credit.
        If Movtoneto > 0 Then
            Grid.Rows.Add("", "", "", "", "MOVIMIENTO NETO :", FormatNumber(Movtoneto, 2))
        Else
            Grid.Rows.Add("", "", "", "", "MOVIMIENTO NETO :", "", FormatNumber(Movtoneto, 2))
        End If

        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow

        Barra.Value = Barra.Maximum
        Me.Cursor = Cursors.Default
        Dr.Close()
        Dr = Nothing

        Exit Sub
L0:
        ' Dr is still Nothing when the failure happens before ExecuteReader.
        If Dr IsNot Nothing Then Dr.Close()
        Dr = Nothing
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGrid )")
    End Sub

    Private Sub Grid_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellContentClick
        ' Column 0 holds the "Ver" button text.
        If Grid.CurrentCell.ColumnIndex = 0 Then
            VerPoliza()
        End If
    End Sub

    Private Sub VerPoliza()
        If Grid.CurrentCell Is Nothing Then Exit Sub
        Dim NumPoliza As String = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColPolizaDet").Value)

        If Grid.Rows.Count > 1 Then
            ' Excludes the net row. The total row is excluded by its empty entry-id cell.
            If Grid.CurrentCell.RowIndex < Grid.Rows.Count - 1 Then
                If Len(Trim(NumPoliza)) <> 0 Then
                    If Grid.CurrentCell.ColumnIndex = 0 Then
                        frmVerPoliza.Txt_Poliza.Text = NumPoliza
                        frmVerPoliza.Show()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Cmd_VerPoliza_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_VerPoliza.Click
        VerPoliza()
    End Sub

    ''' <summary>
    ''' Opens the copy dialog modally, prefilled from the current row with action "CERRAR". If
    ''' DesactualizoPoliza is true afterwards, the entry's rows are removed and the totals are
    ''' rebuilt.
    ''' </summary>
    Private Sub DesactualizarPoliza()
        If Grid.CurrentCell Is Nothing Then Exit Sub
        Dim NumPoliza As String = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColPolizaDet").Value)
        Dim FechaPoliza As String = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColFechaDet").Value)
        Dim Empresa As String = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColEmpresa").Value)
        Dim Sucursal As String = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSucursal").Value)
        Dim Numero As String = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColNumero").Value)
        Dim Serie As String = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSerie").Value)
        Dim Concepto As String = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColConcepto").Value)

        ' IsNumeric guards the CDec below. A Numero of "42" is sent as "000042".
        If Grid.Rows.Count > 1 AndAlso Grid.CurrentCell.RowIndex < Grid.Rows.Count - 1 AndAlso
            Len(Trim(NumPoliza)) <> 0 AndAlso IsNumeric(Numero) Then
            frmCtbCopiarPoliza.CboEmpresa0.Text = Empresa
            frmCtbCopiarPoliza.CboSerie0.Text = Serie
            frmCtbCopiarPoliza.TxtConcepto0.Text = Concepto
            frmCtbCopiarPoliza.TxtNumero0.Text = String.Format("{0:000000}", CDec(Numero))
            frmCtbCopiarPoliza.DpFecha0.Value = CDate(FechaPoliza)
            frmCtbCopiarPoliza.TxtAccion.Text = "CERRAR"
            frmCtbCopiarPoliza.ShowDialog()

            ' The flag is cleared as soon as it is read, so a later call does not act on a stale
            ' true value.
            If DesactualizoPoliza = True Then
                DesactualizoPoliza = False
                RemuevePolizaDesactualizada(NumPoliza)

                CalculaTotales()
            End If
        End If
    End Sub

    Private Sub RemuevePolizaDesactualizada(ByVal Poliza As String)
        On Error GoTo L0
        Dim Poliza1 As String

        ' Walks backwards so that removals do not shift rows still to be visited. Starting at
        ' Count - 2 skips the net row. The total row is never matched, because its entry id is
        ' empty and the caller rejects an empty id.
        For f = Grid.Rows.Count - 2 To 0 Step -1
            Poliza1 = Trim(Grid.Rows(f).Cells("ColPolizaDet").Value)
            If Poliza = Poliza1 Then
                Grid.Rows.RemoveAt(f)
            End If
        Next
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error al Remover Poliza Desactualizada")
    End Sub

    Private Sub Cmd_CopiarPoliza_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_CopiarPoliza.Click
        DesactualizarPoliza()
    End Sub

    ''' <summary>
    ''' Recomputes the totals from the cell text, since the grid no longer matches the class-level
    ''' sums after rows are removed. The local Debe and Haber shadow those fields, which keep their
    ''' load-time values.
    ''' </summary>
    Private Sub CalculaTotales()
        On Error GoTo L0
        Dim Debe As String
        Dim DebeTotal As Decimal
        Dim Haber As String
        Dim HaberTotal As Decimal
        Dim TotalNeto As Decimal

        ' Stops at Count - 3 so that the total and net rows are not summed into themselves.
        ' IsNumeric accepts the formatted text such as "1,234.50", and the addition converts it to
        ' Decimal.
        For f = 0 To Grid.Rows.Count - 3
            Debe = Grid.Rows(f).Cells("ColDebe").Value
            Haber = Grid.Rows(f).Cells("ColHaber").Value
            If IsNumeric(Debe) = True Then
                DebeTotal = DebeTotal + Debe
            End If

            If IsNumeric(Haber) = True Then
                HaberTotal = HaberTotal + Haber
            End If
        Next

        TotalNeto = DebeTotal - HaberTotal

        ' Same sign rule as the net row in RellenaGrid. The opposite cell is blanked because the
        ' previous net may have been on the other side.
        If TotalNeto > 0 Then
            Grid.Rows(Grid.Rows.Count - 1).Cells("ColDebe").Value = FormatNumber(TotalNeto, 2)
            Grid.Rows(Grid.Rows.Count - 1).Cells("ColHaber").Value = ""
        Else
            Grid.Rows(Grid.Rows.Count - 1).Cells("ColHaber").Value = FormatNumber(TotalNeto, 2)
            Grid.Rows(Grid.Rows.Count - 1).Cells("ColDebe").Value = ""
        End If
        ' Only the debit and credit sums are rewritten; the line-count cell of the total row keeps
        ' its load-time value.
        Grid.Rows(Grid.Rows.Count - 2).Cells("ColDebe").Value = FormatNumber(DebeTotal, 2)
        Grid.Rows(Grid.Rows.Count - 2).Cells("ColHaber").Value = FormatNumber(HaberTotal, 2)
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error al Calcular Totales")
    End Sub

    Private Sub BtnExporta_a_Excel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExporta_a_Excel.Click
        Dim Respuesta As MsgBoxResult

        Respuesta = MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exportar a Excel")

        If Respuesta = vbYes Then
            Me.Cursor = Cursors.WaitCursor

            ' Passes the whole grid, including the total and net rows.
            Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If
    End Sub
End Class
