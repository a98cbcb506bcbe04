' Shows the journal-detail movements of one ledger account between two dates, optionally for one
' branch, and appends a total row and a net-movement row. RellenaGrid builds its query through
' EstableceSql, fills the grid and progress bar, and always ends the grid with those two summary
' rows. VerPoliza, DesactualizarPoliza, RemuevePolizaDesactualizada and CalculaTotales locate
' these rows by position. The trailing poliza-key, date, serie and numero columns of a movement
' row feed the view and copy dialogs. After a poliza is closed through the copy dialog, its rows
' are removed and the totals recomputed in place, with no new query.
Imports System.Data.SqlClient

Public Class frmAnalisisAuxiliarFechas

    Private Activar As Boolean
    Private Ejercicio As Integer
    Private Mes As Integer
    Private Poliza As String
    ''' <summary>
    ''' Debe and Haber hold the running debit and credit sums of the last RellenaGrid load;
    ''' CalculaTotales uses its own locals and leaves these fields unchanged.
    ''' </summary>
    Private Debe As Decimal
    Private Haber As Decimal
    Private Movtoneto As Decimal
    Private Saldo As Decimal
    Private SaldoAnt As Decimal

    ''' <summary>
    ''' Light yellow marks the date and poliza columns and stronger yellow the amount and text
    ''' columns; the date and counters are centred and the three money columns are right-aligned.
    ''' </summary>
    Private Sub FormateaGrid()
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

    Private Sub frmAnalisisAuxiliar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Sucursal As String
        Call VOficina.btnMostrar(cmdRefrescar)
        Call FormateaGrid()
        ' Keeps the branch text the combo had before it is refilled, so a branch already chosen
        ' survives the refill; with none, the first item (the refill's all-branches option when
        ' True is passed) is selected.
        Sucursal = CboSucursal.Text
        Call pubRellenarCboSucursales(CboSucursal, True, Glb_TipoSucursales_Contabilidad)
        If Sucursal <> "" Then
            CboSucursal.Text = Sucursal
        Else
            CboSucursal.SelectedIndex = 0
        End If
        ' Runs the query immediately only if an account number is already present when the form
        ' loads; otherwise the user must press refresh.
        If Trim(TxtCuentaInicial.Text) <> "" Then
            Call RellenaGrid()
        End If
    End Sub

    Private Sub frmAnalisisAuxiliar_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Any error from the height assignment is ignored, so resizing never stops the form.
        On Error Resume Next
        SSTab.Height = Me.Height - Me.FrameAcciones.Height - 40
    End Sub

    Private Sub TxtCuentaInicial_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaInicial.LostFocus
        ' BtnCancelar is True while the pointer is over the exit button, which skips the
        ' account-name lookup when the user leaves the box only to close the form.
        If Not BtnCancelar Then
            If Trim(TxtCuentaInicial.Text) <> "" Then
                TxtNombreCuentaInicial.Text = TraeNomCuentaCtb(Trim(Glb_Id_Empresa), Trim(TxtCuentaInicial.Text))
            End If
        End If
    End Sub

    Private Sub CmdSalir_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseEnter
        ' MouseEnter and MouseHover both raise the flag before the click takes focus from the
        ' account box; MouseLeave clears it again.
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseLeave
        BtnCancelar = False
    End Sub

    Private Sub BtnBuscaCuenta1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBuscaCuenta1.Click
        ' Cleared first so an empty value after the dialog closes means no account was picked and
        ' the text boxes stay as they were.
        NumCuentaContable = ""
        On Error Resume Next
        FrmSelCuentaContable.ShowDialog()
        If Trim(NumCuentaContable) <> "" Then
            TxtCuentaInicial.Text = NumCuentaContable
            TxtNombreCuentaInicial.Text = TraeNomCuentaCtb(Trim(Glb_Id_Empresa), Trim(TxtCuentaInicial.Text))
        End If
    End Sub

    Private Sub CmdSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        Grid.Rows.Clear()
        TxtCuentaInicial.Text = ""
        TxtNombreCuentaInicial.Text = ""
        Me.Close()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Joins detail lines to their poliza header on the poliza key and filters by company, account
    ''' and an inclusive date range. The rows are ordered by date, then serie, then numero, which is
    ''' the order they appear in the grid.
    ''' </summary>
    Private Function EstableceSql() As String
        Dim Sql As String = ""
        Sql += " Select        "
        Sql += " P.Id_Empresa, "
        Sql += " P.Id_Sucursal,"
        Sql += " PD.Numero,    "
        Sql += " PD.Fecha,     "
        Sql += " PD.poliza,    "
        Sql += " PD.Serie,     "
        Sql += " PD.id_cuentactb,"
        Sql += " PD.concepto,  "
        Sql += " PD.debe ,     "
        Sql += " PD.haber,     "
        Sql += " PD.referencia,"
        Sql += " PD.autonumsuc,"
        Sql += " P.Fechacap,   "
        Sql += " P.nomcheque,  "
        Sql += " P.folio_aclaracion,   "
        Sql += " P.impcheque   "
        Sql += " From PolizasDet PD, Polizas P"
        Sql += " Where PD.Poliza       = P.poliza "
        Sql += " And P.id_Empresa      = @Id_Empresa   "
        If Trim(CboSucursal.Text) <> "" And Trim(CboSucursal.Text) <> "TODOS" And Trim(CboSucursal.Text) <> "TODAS" Then
            Sql += " And P.Id_Sucursal = @Id_Sucursal "
        End If
        Sql += " And PD.id_Cuentactb   = @Id_Cuentactb     "
        ' Both bounds are inclusive and compared with parameters sent as yyyy/MM/dd text, so a day
        ' picked in both pickers returns that single day.
        Sql += " And PD.Fecha  >= @FechaIni "
        Sql += " And PD.Fecha  <= @FechaFin "
        Sql += " Order By PD.Fecha,    "
        Sql += " PD.Serie, "
        Sql += " PD.numero "
        EstableceSql = Sql
    End Function

    Private Sub cmdRefrescar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    ''' <summary>
    ''' Requires an account number, otherwise it warns and returns the focus to the box. It clears
    ''' the grid, reads every matching detail line into one row, and sums debits and credits. It
    ''' then appends the TOTAL row and the MOVIMIENTO NETO row that the other methods expect as the
    ''' last two rows.
    ''' </summary>
    Public Sub RellenaGrid()
        If Len(Trim(TxtCuentaInicial.Text)) = 0 Then
            MsgBox("Debes indicar la cuenta, verifica numero de cuenta contable", MsgBoxStyle.Exclamation, "Falta numero de cuenta contable")
            TxtCuentaInicial.Focus()
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim Cont As Integer = 0
        Dim Sql As String
        Sql = EstableceSql()
        Debe = 0
        Haber = 0
        Grid.Rows.Clear()
        Barra.Value = 0
        Dim Cmd As New SqlCommand(Sql, Glb_cnnServer)
        ' The company comes from the main window's company combo, while account-name lookups use
        ' Glb_Id_Empresa.
        Cmd.Parameters.AddWithValue("@Id_Empresa", Trim(MdiPrincipal.CboEmpresas.Text))
        ' Always supplied, even when EstableceSql left @Id_Sucursal out of the query text.
        Cmd.Parameters.AddWithValue("@Id_Sucursal", Trim(CboSucursal.Text))
        Cmd.Parameters.AddWithValue("@Id_Cuentactb", Trim(TxtCuentaInicial.Text))
        Cmd.Parameters.AddWithValue("@FechaIni", Format(dpFechaIni.Value, "yyyy/MM/dd"))
        Cmd.Parameters.AddWithValue("@FechaFin", Format(dpFechaFin.Value, "yyyy/MM/dd"))
        Dim Dr As SqlDataReader = Cmd.ExecuteReader()
        Try
        If Dr.HasRows Then
            While Dr.Read
                ' Values follow the grid's column order: display fields first, then poliza key,
                ' date as yyyy/MM/dd, company, serie and numero for use by the row actions.
                Me.Grid.Rows.Add("Ver",
                             Format(Dr!Fecha, "dd/MM/yyyy"),
                             Trim(Dr!id_sucursal),
                             Trim(Dr!Serie) & "-" & Trim(Dr!Numero),
                             Trim(Dr!Concepto),
                             FormatNumber(Dr!Debe, 2),
                             FormatNumber(Dr!Haber, 2),
                             Trim(Dr!Referencia),
                             Trim(Dr!NomCheque),
                             FormatNumber(Dr!ImpCheque, 2),
                             Trim(Dr!Autonumsuc),
                             Trim(Dr!Poliza),
                             Format(Dr!Fecha, "yyyy/MM/dd"),
                             Trim(Dr!id_empresa),
                             Trim(Dr!Serie),
                             Trim(Dr!Numero))
                Debe = Debe + Dr!Debe
                Haber = Haber + Dr!Haber
                Cont = Cont + 1
                ' Value is set before Maximum is raised to Cont + 1, so it stays in range. For
                ' example, after the 2nd row Value is 2 and Maximum becomes 3.
                Barra.Value = Cont
                Barra.Maximum = Cont + 1
            End While
        End If
        ' Cont lands in the second column, so the TOTAL row also shows the count of movement
        ' lines.
        Me.Grid.Rows.Add("", Cont, "", "", "TOTAL :", FormatNumber(Debe, 2), FormatNumber(Haber, 2))
        Movtoneto = Debe - Haber
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightCyan
        ' The net amount goes under Debe when positive, otherwise under Haber with its sign kept.
        ' For example, debits 30 and credits 50 give -20.00 in the Haber column; a zero net also
        ' goes there.
        If Movtoneto > 0 Then
            Me.Grid.Rows.Add("", "", "", "", "MOVIMIENTO NETO :", FormatNumber(Movtoneto, 2))
        Else
            Me.Grid.Rows.Add("", "", "", "", "MOVIMIENTO NETO :", "", FormatNumber(Movtoneto, 2))
        End If
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow
        Barra.Value = Barra.Maximum
        Finally
        Me.Cursor = Cursors.Default
        Dr.Close()
        End Try
        Dr = Nothing
    End Sub

    ''' <summary>
    ''' Opens the poliza viewer for the selected row's poliza key. The last row (net) is excluded by
    ''' index, and the TOTAL row is skipped because it has no poliza key.
    ''' </summary>
    Private Sub VerPoliza()
        Dim Poliza As String
        If Grid.CurrentCell Is Nothing Then Exit Sub
        Poliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColPolizaDet").Value)
        If Grid.Rows.Count > 1 Then
            If Grid.CurrentCell.RowIndex < Grid.Rows.Count - 1 Then
                If Len(Trim(Poliza)) <> 0 Then
                    frmVerPoliza.Txt_Poliza.Text = Poliza
                    frmVerPoliza.Show()
                End If
            End If
        End If
    End Sub

    Private Sub Cmd_VerPoliza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_VerPoliza.Click
        Call VerPoliza()
    End Sub

    ''' <summary>
    ''' Sends the selected row's serie, concept, number and date to the copy dialog with action
    ''' CERRAR. If the shared DesactualizoPoliza flag is then True, it resets the flag, drops that
    ''' poliza's rows and recomputes the summary rows.
    ''' </summary>
    Private Sub DesactualizarPoliza()
        Dim Poliza As String
        Dim Fecha As String
        Dim Sucursal As String
        Dim Numero As String
        Dim Serie As String
        Dim Concepto As String

        If Grid.CurrentCell Is Nothing Then Exit Sub
        Poliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColPolizaDet").Value)
        Fecha = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColFechaDet").Value)
        Sucursal = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSucursal").Value)
        Numero = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColNumero").Value)
        Serie = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSerie").Value)
        Concepto = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColConcepto").Value)

        If Grid.Rows.Count > 1 Then
            If Grid.CurrentCell.RowIndex < Grid.Rows.Count - 1 Then
                If Len(Trim(Poliza)) <> 0 Then
                    ' Summary rows carry no numero, so the IsNumeric test also keeps them out.
                    If IsNumeric(Numero) Then
                        frmCtbCopiarPoliza.CboSerie0.Text = Serie
                        frmCtbCopiarPoliza.TxtConcepto0.Text = Concepto
                        ' Left-pads the number to six digits, e.g. 42 becomes 000042.
                        frmCtbCopiarPoliza.TxtNumero0.Text = Numero.PadLeft(6, "0"c)
                        ' ColFechaDet holds the date as yyyy/MM/dd text written by RellenaGrid,
                        ' which CDate turns back into a date.
                        frmCtbCopiarPoliza.DpFecha0.Value = CDate(Fecha)
                        frmCtbCopiarPoliza.TxtAccion.Text = "CERRAR"
                        frmCtbCopiarPoliza.ShowDialog()
                        If DesactualizoPoliza Then
                            DesactualizoPoliza = False
                            Call RemuevePolizaDesactualizada(Poliza)
                            Call CalculaTotales()
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes every row whose poliza key matches, since one poliza can hold several lines for the
    ''' account. Any error is reported in a message box.
    ''' </summary>
    Private Sub RemuevePolizaDesactualizada(ByVal Poliza As String)
        Dim Recono As Integer
        Dim Fila As String
        On Error GoTo L0
        ' Walks backwards so a removal does not shift the rows not yet visited. It starts at the
        ' TOTAL row, which never matches because its key is empty.
        For Recono = Grid.Rows.Count - 2 To 0 Step -1
            Fila = Trim(Grid.Rows(Recono).Cells("ColPolizaDet").Value)
            If Poliza = Fila Then
                Grid.Rows.RemoveAt(Recono)
            End If
        Next Recono
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error al Remover Poliza Desactualizada")
        Exit Sub
    End Sub

    Private Sub Cmd_CopiarPoliza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_CopiarPoliza.Click
        Call DesactualizarPoliza()
    End Sub

    ''' <summary>
    ''' Re-sums the Debe and Haber cells of all rows above the two summary rows. It rewrites the
    ''' TOTAL row with the new sums and the net row with their difference, placed in the same column
    ''' RellenaGrid would use.
    ''' </summary>
    Private Sub CalculaTotales()
        Dim Recono As Integer
        Dim vDebe As String
        Dim vHaber As String
        Dim Debe As Decimal
        Dim Haber As Decimal
        Dim TotNeto As Decimal
        On Error GoTo L0
        ' Count - 3 is the last movement row; the final two rows are the summaries and are not
        ' summed. Cells that are not numeric are ignored.
        For Recono = 0 To Grid.Rows.Count - 3 Step 1
            vDebe = Grid.Rows(Recono).Cells("ColDebe").Value
            vHaber = Grid.Rows(Recono).Cells("ColHaber").Value
            If IsNumeric(vDebe) Then
                Debe = Debe + vDebe
            End If
            If IsNumeric(vHaber) Then
                Haber = Haber + vHaber
            End If
        Next Recono
        TotNeto = Debe - Haber
        ' For example, remaining debits 100 and credits 40 give 60.00 under Debe and clear Haber;
        ' a zero or negative net goes under Haber instead.
        If TotNeto > 0 Then
            Grid.Rows(Grid.Rows.Count - 1).Cells("ColDebe").Value = FormatNumber(TotNeto, 2)
            Grid.Rows(Grid.Rows.Count - 1).Cells("ColHaber").Value = ""
        Else
            Grid.Rows(Grid.Rows.Count - 1).Cells("ColHaber").Value = FormatNumber(TotNeto, 2)
            Grid.Rows(Grid.Rows.Count - 1).Cells("ColDebe").Value = ""
        End If
        ' The TOTAL row is rewritten in place; its line count in the second column is not updated.
        Grid.Rows(Grid.Rows.Count - 2).Cells("ColDebe").Value = FormatNumber(Debe, 2)
        Grid.Rows(Grid.Rows.Count - 2).Cells("ColHaber").Value = FormatNumber(Haber, 2)
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error al Calcular Totales")
        Exit Sub
    End Sub

    Private Sub BtnExporta_a_Excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExporta_a_Excel.Click
        ' Exports only after the user answers yes; the grid is passed whole, summary rows
        ' included.
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exportar a Excel") = vbYes Then
            Me.Cursor = Cursors.WaitCursor
            Call Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Grid_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellContentDoubleClick
        ' Closes the viewer first, then opens it for the double-clicked row.
        frmVerPoliza.Close()
        Call VerPoliza()
    End Sub

End Class
