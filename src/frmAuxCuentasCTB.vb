' Builds an accounting ledger for a range of accounts over a date span. RellenaGrid calls
' CONTA_SP_AUX_CONTABLE with the company, branch, dates and account range, copies each returned
' row into the typed table DtAuxiliar and binds that table to Grid. Grid_RowsAdded then tints rows
' by their Orden value and adds "Ver"/"Revertir" link text to rows that carry a poliza.
' Double-clicking those cells opens frmVerPoliza or frmCtbCopiarPoliza, and a confirmed reversal
' reloads the grid. DtAuxiliar also feeds the Crystal report, so the report prints whatever the
' last refresh loaded.
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmAuxCuentasCTB

   Private Sql11 As String
   Dim Boton_Salir As Boolean

   Dim Empresa As String
   Dim Ejercicio As String
   Dim Periodo As String
   Dim CtaInicial As String
   Dim CtaFinal As String
   Dim FecInicial As String
   Dim FecFinal As String
   Dim Mes As Integer
   Dim Movto As Decimal
   Dim Total_SaldoAnt As Decimal
   Dim Total_Debe As Decimal
   Dim Total_Haber As Decimal
   Dim Saldo_Actual As Decimal
   Dim Saldo_Ant As Decimal
   Dim Cuenta As String
   Dim I As Integer
   Dim AnoInicial As String
   Dim FechaMin As String
   Dim RenglonGrid As Integer
   Dim ColumnaGrid As Integer
   Dim SaldoAux As Decimal
   Dim SaldoAnt As Decimal
   Dim J As Integer
   Dim NumMes As Integer
   Dim MesAux As String
   Dim AnioAux As String

   ''' <summary>
   ''' Typed table shared by the grid binding, the load-time placeholder row and the report data
   ''' source; every refresh clears and refills this same instance.
   ''' </summary>
   Dim DtAuxiliar As New dsContabilidad.rptAuxiliarCuentaDataTable
   Dim rowTemp As DataRow
   ''' <summary>
   ''' Reused row variable, filled both by RellenaGrid and by the load placeholder before each
   ''' Rows.Add.
   ''' </summary>
   Dim RowTemRpt As DataRow

   Private Sub FormateaGrid()
      ' The account column gets its own colour, set apart from the detail columns shown in yellow.
      Grid.Columns("ColCuentaCtb").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
      Grid.Columns("ColFechaDet").DefaultCellStyle.BackColor = Color.Yellow
      Grid.Columns("ColSerieDet").DefaultCellStyle.BackColor = Color.Yellow
      Grid.Columns("ColNumeroDet").DefaultCellStyle.BackColor = Color.Yellow
      Grid.Columns("ColReferenciaDet").DefaultCellStyle.BackColor = Color.Yellow
      Grid.Columns("ColDebe").DefaultCellStyle.BackColor = Color.Yellow
      Grid.Columns("ColHaber").DefaultCellStyle.BackColor = Color.Yellow
      Grid.Columns("ColSaldoActual").DefaultCellStyle.BackColor = Color.Yellow
      Grid.Columns("ColConcepto").DefaultCellStyle.BackColor = Color.Yellow
      Grid.Columns("ColVerPoliza").DefaultCellStyle.BackColor = Color.Yellow


      Grid.Columns("ColFechaDet").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
      Grid.Columns("ColSerieDet").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
      Grid.Columns("ColNumeroDet").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
      Grid.Columns("ColReferenciaDet").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
      Grid.Columns("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
      Grid.Columns("ColHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
      Grid.Columns("ColSaldoActual").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

      ' Two-decimal pattern with thousands grouping, so 1234.5 displays as 1,234.50 when the cell
      ' holds a number.
      Grid.Columns("ColSaldoInicial").DefaultCellStyle.Format = "###,##0.00"
      Grid.Columns("ColDebe").DefaultCellStyle.Format = "###,##0.00"
      Grid.Columns("ColHaber").DefaultCellStyle.Format = "###,##0.00"
      Grid.Columns("ColSaldoActual").DefaultCellStyle.Format = "###,##0.00"

      ' Sorting is disabled on columns 0 through 16 so rows stay in the order the procedure
      ' returned them; the grid must have at least 17 columns or these indexes fail.
      Grid.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
      Grid.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
      Grid.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
      Grid.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
      Grid.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
      Grid.Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable
      Grid.Columns(6).SortMode = DataGridViewColumnSortMode.NotSortable
      Grid.Columns(7).SortMode = DataGridViewColumnSortMode.NotSortable
      Grid.Columns(8).SortMode = DataGridViewColumnSortMode.NotSortable
      Grid.Columns(9).SortMode = DataGridViewColumnSortMode.NotSortable
      Grid.Columns(10).SortMode = DataGridViewColumnSortMode.NotSortable
      Grid.Columns(11).SortMode = DataGridViewColumnSortMode.NotSortable
      Grid.Columns(12).SortMode = DataGridViewColumnSortMode.NotSortable
      Grid.Columns(13).SortMode = DataGridViewColumnSortMode.NotSortable
      Grid.Columns(14).SortMode = DataGridViewColumnSortMode.NotSortable
      Grid.Columns(15).SortMode = DataGridViewColumnSortMode.NotSortable
      Grid.Columns(16).SortMode = DataGridViewColumnSortMode.NotSortable
      Grid.DefaultCellStyle.Font = New Font("Arial", 8.25!, FontStyle.Regular)
   End Sub

   Private Sub RellenaGrid()
      Dim miConsulta As SqlClient.SqlDataReader

      ' The progress bar moves to 50 before the query, 80 once rows arrive, and to its maximum
      ' when binding is done.
      Barra.Value = 50
      ' Dates are sent as yyyy/MM/dd text, and the branch and account range are trimmed first; the
      ' reader stays open until every row is copied.
      miConsulta = CONTA_SP_AUX_CONTABLE(Glb_Id_Empresa, Trim(cboSucursal.Text), Format(dpFechaIni.Value, "yyyy/MM/dd"), Format(dpFechaFin.Value, "yyyy/MM/dd"), Trim(TxtCuentaInicial.Text), Trim(TxtCuentaFinal.Text))
      ' Clearing first makes a refresh replace the previous result, including the blank
      ' placeholder row added at load.
      DtAuxiliar.Rows.Clear()
      While miConsulta.Read()
         RowTemRpt = DtAuxiliar.NewRow()

         ' Text columns go through ToString, so a database null becomes an empty string in the
         ' table.
         RowTemRpt("Orden") = miConsulta("orden").ToString
         RowTemRpt("Id_cuentactb") = miConsulta("id_cuentactb").ToString
         RowTemRpt("CuentaCtb") = miConsulta("cuentactb").ToString
         RowTemRpt("Nombre") = miConsulta("Nombre").ToString
         RowTemRpt("Sucursal") = miConsulta("Sucursal").ToString
         RowTemRpt("Fecha") = RTrim(miConsulta("Fecha").ToString)
         RowTemRpt("Serie") = miConsulta("Serie").ToString
         RowTemRpt("Numero") = miConsulta("Numero").ToString
         RowTemRpt("Referencia") = miConsulta("Referencia").ToString
         RowTemRpt("Concepto") = miConsulta("Concepto").ToString
         ' Amounts are stored as text rounded to two decimals, e.g. 1234.567 becomes "1,234.57",
         ' with grouping and separators taken from the regional settings.
         RowTemRpt("SaldoInicial") = FormatNumber(miConsulta("SaldoInicial"), 2)
         RowTemRpt("Debe") = FormatNumber(miConsulta("Debe"), 2)
         RowTemRpt("Haber") = FormatNumber(miConsulta("Haber"), 2)
         RowTemRpt("SaldoActual") = FormatNumber(miConsulta("SaldoActual"), 2)
         ' Renglon is copied as the raw value, unlike the other columns.
         RowTemRpt("Renglon") = miConsulta("Renglon")
         RowTemRpt("Poliza") = miConsulta("Poliza").ToString

         DtAuxiliar.Rows.Add(RowTemRpt)

         Barra.Value = 80
      End While
      ' The reader is closed before binding so the connection is released once all rows are in
      ' DtAuxiliar.
      miConsulta.Close()
      Grid.DataSource = DtAuxiliar
      Cursor = Cursors.Default

      Barra.Value = Barra.Maximum
   End Sub

   Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
      RellenaGrid()
   End Sub

   Private Sub frmAuxCuentasCTB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      FormateaGrid()
      VOficina.btnMostrar(cmdRefrescar)

      ' Branch list is filled on load and again on every focus of the combo.
      pubRellenarCboSucursales(cboSucursal, True, Glb_TipoSucursales_Contabilidad)
      ' The range defaults to the current month: day 1 through DateSerial(year, month + 1, 0),
      ' which is the last day of the month, e.g. Feb 29 in a leap year and Dec 31 when month + 1
      ' is 13.
      dpFechaIni.Value = DateSerial(Now.Date.Year, Now.Date.Month, 1)
      dpFechaFin.Value = DateSerial(Now.Date.Year, Now.Date.Month + 1, 0)

      ' A single blank row is bound so the grid shows its columns before any query; its empty
      ' Orden is what BtnReporte_Click uses to tell that no real data has been loaded.
      DtAuxiliar.Rows.Clear()
      RowTemRpt = DtAuxiliar.NewRow()
      RowTemRpt("Orden") = ""
      RowTemRpt("cuentactb") = ""
      RowTemRpt("Sucursal") = ""
      RowTemRpt("Fecha") = ""
      RowTemRpt("Serie") = ""
      RowTemRpt("Numero") = ""
      RowTemRpt("Referencia") = ""
      RowTemRpt("Concepto") = ""
      RowTemRpt("SaldoInicial") = 0
      RowTemRpt("Debe") = 0
      RowTemRpt("Haber") = 0
      RowTemRpt("SaldoActual") = 0
      RowTemRpt("Poliza") = ""
      RowTemRpt("Renglon") = 0
      RowTemRpt("Id_cuentactb") = ""
      RowTemRpt("Nombre") = ""
      DtAuxiliar.Rows.Add(RowTemRpt)
      Grid.DataSource = DtAuxiliar
      ' If an initial account is already filled in at load time, the query runs immediately
      ' instead of waiting for Refrescar.
      If Trim(TxtCuentaInicial.Text) <> "" Then
         RellenaGrid()
      End If
   End Sub

   Private Sub frmAuxCuentasCTB_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
      ' Errors from the resize are ignored so a size change never interrupts the form.
      On Error Resume Next
      SSTab.Height = Me.Height - FrameAcciones.Height - 40
   End Sub

   Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
      Me.Close()
   End Sub

   Private Sub BtnExporta_a_Excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExporta_a_Excel.Click
      ' Export needs a Yes answer; it works from the grid's current contents, not from a new
      ' query.
      If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exportar a Excel") = MsgBoxResult.Yes Then
         Cursor = Cursors.WaitCursor
         Exporta_a_Excel(Grid)
         Cursor = Cursors.Default
      End If
   End Sub

   Private Sub Grid_CellContentDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Grid.CellContentDoubleClick
      ' The row must come before the grid's last row; And evaluates every condition, not just
      ' until the first false one. An open viewer is closed first so it reopens with the newly
      ' chosen poliza.
      If UCase(Trim(Grid.Columns(e.ColumnIndex).Name)) = "COLVERPOLIZA" And Grid.CurrentCell.RowIndex < Grid.Rows.Count - 1 And Grid.Rows.Count >= 1 Then
         frmVerPoliza.Close()
         VerPoliza()
      End If
      ' Same row rule for reversal; an open copy form is closed before the dialog is reopened.
      If UCase(Trim(Grid.Columns(e.ColumnIndex).Name)) = "COLREVERTIRPOLIZA" And Grid.CurrentCell.RowIndex < Grid.Rows.Count - 1 And Grid.Rows.Count >= 1 Then
         frmCtbCopiarPoliza.Close()
         DesactualizarPoliza()
      End If
   End Sub

   Private Sub VerPoliza()
      Dim Poliza As String
      Poliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColPoliza").Value)

      ' Only acts when there is more than one row, the current row is not the last one and the
      ' poliza is non-blank.
      If Grid.Rows.Count > 1 Then
         If Grid.CurrentCell.RowIndex < Grid.Rows.Count - 1 Then
            If Len(Trim(Poliza)) <> 0 Then
               frmVerPoliza.Txt_Poliza.Text = Poliza
               frmVerPoliza.Show()
            End If
         End If
      End If
   End Sub

   Private Sub DesactualizarPoliza()
      Dim Poliza As String
      Dim FechaPol As String
      Dim Empresa As String
      Dim Sucursal As String
      Dim Numero As String
      Dim Serie As String
      Dim Concepto As String
      Poliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColPoliza").Value)
      FechaPol = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColFechaDet").Value)
      Empresa = Trim(Glb_Id_Empresa)
      Sucursal = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSucursal").Value)
      Numero = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColNumeroDet").Value)
      Serie = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSerieDet").Value)
      Concepto = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColConcepto").Value)
      If Grid.Rows.Count > 1 Then
         If Grid.CurrentCell.RowIndex < Grid.Rows.Count - 1 Then
            If Len(Trim(Poliza)) <> 0 Then
               If IsNumeric(Numero) Then
                  frmCtbCopiarPoliza.CboEmpresa0.Text = Empresa
                  frmCtbCopiarPoliza.CboSerie0.Text = Serie
                  frmCtbCopiarPoliza.TxtConcepto0.Text = Concepto
                  ' The number is padded to six digits, e.g. "42" becomes "000042"; the IsNumeric
                  ' check above keeps CDec from failing.
                  frmCtbCopiarPoliza.TxtNumero0.Text = String.Format("{0:000000}", CDec(Numero))
                  ' The grid's date text is parsed with the current culture settings.
                  frmCtbCopiarPoliza.DpFecha0.Value = CDate(FechaPol)
                  ' TxtAccion is set to "CERRAR" and the form is shown modally, so the code below
                  ' runs only after it closes.
                  frmCtbCopiarPoliza.TxtAccion.Text = "CERRAR"
                  frmCtbCopiarPoliza.ShowDialog()
                  ' The global flag is reset before reloading so a later dialog that changes
                  ' nothing does not trigger another refresh.
                  If DesactualizoPoliza Then
                     DesactualizoPoliza = False
                     RellenaGrid()
                  End If
               End If
            End If
         End If
      End If
   End Sub

   Private Sub TxtCuentaInicial_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaInicial.LostFocus

      ' BtnCancelar is true while the pointer is over CmdSalir, so leaving the box to click Salir
      ' skips the name lookup.
      If BtnCancelar = False Then
         If Trim(TxtCuentaInicial.Text) <> "" Then
            TxtNombreCuentaInicial.Text = TraeNomCuentaCtb(Trim(MdiPrincipal.CboEmpresas.Text), Trim(TxtCuentaInicial.Text))
         End If
      End If
   End Sub

   Private Sub TxtCuentaFinal_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCuentaFinal.LostFocus
      If BtnCancelar = False Then
         If Trim(TxtCuentaFinal.Text) <> "" Then
            TxtNombreCuentaFinal.Text = TraeNomCuentaCtb(Trim(Glb_Id_Empresa), Trim(TxtCuentaFinal.Text))
         End If
      End If
   End Sub

   Private Sub CmdSalir_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseEnter
      ' Both Enter and Hover set the flag, and Leave clears it, so the lookup is suppressed only
      ' while the pointer is on the exit button.
      BtnCancelar = True
   End Sub

   Private Sub CmdSalir_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseHover
      BtnCancelar = True
   End Sub

   Private Sub CmdSalir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseLeave
      BtnCancelar = False
   End Sub

   Private Sub BtnBuscaCuenta1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuscaCuenta1.Click
      ' The shared selection variable is cleared before the dialog, so closing it without choosing
      ' leaves the account box unchanged.
      NumCuentaContable = ""
      On Error Resume Next
      FrmSelCuentaContable.ShowDialog()
      If Trim(NumCuentaContable) <> "" Then
         TxtCuentaInicial.Text = NumCuentaContable
         TxtNombreCuentaInicial.Text = TraeNomCuentaCtb(Trim(Glb_Id_Empresa), Trim(TxtCuentaInicial.Text))
      End If
   End Sub

   Private Sub BtnBuscaCuenta2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuscaCuenta2.Click
      ' Same selection flow as BtnBuscaCuenta1_Click, but it fills the final account of the range.
      NumCuentaContable = ""
      On Error Resume Next
      FrmSelCuentaContable.ShowDialog()
      If Trim(NumCuentaContable) <> "" Then
         TxtCuentaFinal.Text = NumCuentaContable
         TxtNombreCuentaFinal.Text = TraeNomCuentaCtb(Trim(Glb_Id_Empresa), Trim(TxtCuentaFinal.Text))
      End If
   End Sub

   Private Sub BtnReporte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReporte.Click
      Dim Registros() As DataRow
      ' Rows with an empty Orden, such as the load placeholder, are not counted; if no others
      ' exist the user is told to refresh first.
      Registros = DtAuxiliar.Select("Orden <> ''")

      If Registros.Length = 0 Then
         MsgBox("No hay información para imprimir, consulta primero con el botón Refrescar", MsgBoxStyle.Exclamation, "Reporte")
      Else


         Dim frmRpt As New FrmReporte
         NombreReporteCrystal = "rptAuxiliarCuenta.rpt"

         ' The report file is loaded from GlbRutaAccesoReportes\<application
         ' title>\rptAuxiliarCuenta.rpt.
         Reporte.Load(GlbRutaAccesoReportes & "\" & My.Application.Info.Title & "\" & NombreReporteCrystal)
         Reporte.SetDataSource(DtAuxiliar)

         ' Single quotes in the company name are doubled so the formula stays a valid quoted
         ' string, e.g. Mi'Empresa becomes 'Mi''Empresa'.
         Reporte.DataDefinition.FormulaFields("Empresa").Text = "'" & Replace(GLb_NombreEmpresa.ToString, "'", "''") & "'"
         Reporte.DataDefinition.FormulaFields("RfcEmpresa").Text = "'" & Glb_Rfc_Empresa.ToString & "'"

         ' The heading uses the company combo text and the two dates as dd/MM/yyyy; the same text
         ' becomes the viewer's caption below.
         Reporte.DataDefinition.FormulaFields("Periodo").Text = "'" & "Auxiliar de Cuentas de " + Trim(MdiPrincipal.CboEmpresas.Text) + " desde el Dia : " + Format(dpFechaIni.Value, "dd/MM/yyyy") + " Hasta el Dia " + Format(dpFechaFin.Value, "dd/MM/yyyy") + "'"
         frmRpt.Text = "Auxiliar de Cuentas de " + Trim(MdiPrincipal.CboEmpresas.Text) + " desde el Dia : " + Format(dpFechaIni.Value, "dd/MM/yyyy") + " Hasta el Dia " + Format(dpFechaFin.Value, "dd/MM/yyyy")
         frmRpt.Visor.ReportSource = Reporte
         frmRpt.WindowState = FormWindowState.Maximized
         frmRpt.Show()

      End If
   End Sub

   Private Sub cboSucursal_GotFocus(sender As Object, e As EventArgs) Handles cboSucursal.GotFocus
      ' Refilling on every focus keeps the branch list current for each new selection.
      pubRellenarCboSucursales(cboSucursal, True, Glb_TipoSucursales_Contabilidad)
   End Sub

   Private Sub Grid_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles Grid.RowsAdded
      ' Rows whose Orden is "0" or "2" are tinted light cyan; other values keep the default
      ' colour. This runs for each row as binding adds it.
      If Grid.Rows(e.RowIndex).Cells("ColOrden").Value.ToString = "0" Then
         Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightCyan
      ElseIf Grid.Rows(e.RowIndex).Cells("ColOrden").Value.ToString = "2" Then
         Grid.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightCyan
      End If

      ' Link text is set only when the row has a poliza, so the placeholder row and rows without
      ' one show no Ver or Revertir.
      If Len(Trim(Grid.Rows(e.RowIndex).Cells("ColPoliza").Value.ToString)) > 0 Then
         Grid.Rows(e.RowIndex).Cells("ColVerPoliza").Value = "Ver"
         Grid.Rows(e.RowIndex).Cells("ColRevertirPoliza").Value = "Revertir"
      End If

   End Sub

End Class
