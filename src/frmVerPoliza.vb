' Shows one accounting voucher, identified by the code the caller puts in Txt_Poliza, on a
' read-only form, and can print it through a Crystal report. On Load the grid is formatted and
' MuestraPoliza fills the header fields from the Polizas table. It then calls MuestraPolizaDet,
' which lists the entry lines and a totals row. If the header step fails, the form clears itself
' and closes. The report button rebuilds DtPoliza from the same detail query and copies header
' values from the text boxes that MuestraPoliza filled, so it depends on that earlier load.
Imports System.Data.SqlClient

Public Class frmVerPoliza
    ''' <summary>
    ''' Copied from Txt_Poliza during Load, before MuestraPoliza runs, and used in the not-found
    ''' message.
    ''' </summary>
    Private Poliza As String        '   Variable que tiene la poliza que se va a desplegar

    ''' <summary>
    ''' NumDebe and NumHaber count lines and TotDebe and TotHaber sum amounts, all filled by
    ''' MuestraPolizaDet for the totals row.
    ''' </summary>
    Private NumDebe As Integer
    Private NumHaber As Integer
    Private TotDebe As Double
    Private TotHaber As Double
    Private NumAsientos As Integer

    Private rowTemp As DataRow
    ''' <summary>
    ''' Filled by GeneraReportePoliza and given to the report as its data source, with rowTemp
    ''' reused for each new row.
    ''' </summary>
    Private DtPoliza As New dsContabilidad.rptPolizasDataTable

    ''' <summary>
    ''' Centers the line number and right-aligns the two amount columns so the formatted figures
    ''' line up.
    ''' </summary>
    Private Sub FormateaGrid()
        Grid.Columns("ColRen").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub

    Private Function MuestraPoliza() As Boolean

        ' Any runtime error jumps to L0, which closes the reader and returns False, so Load closes
        ' the form.
        On Error GoTo L0

        Dim sSql As String = ""
        Dim Rs As SqlDataReader

        sSql = sSql & " Select * From Polizas Where Poliza = @Poliza"
        Dim cmd As New SqlCommand(sSql, Conexiones.Glb_cnnServer)
        cmd.Parameters.AddWithValue("@Poliza", Trim(Txt_Poliza.Text))

        Rs = cmd.ExecuteReader()
        If Rs.HasRows = False Then
            Rs.Close()
            Rs = Nothing
            MsgBox("La Póliza '" & Poliza & "' no ha sido localizada en la base de Datos.", MsgBoxStyle.Critical, "Poliza No Existe.")
            Return False
        End If
        ' Only the first matching row is read for the header.
        Rs.Read()

        Me.Text = "Poliza de " & Trim(Rs!id_empresa)
        ' The branch is shown in parentheses only when it is not blank, e.g. company 01, branch 03
        ' gives "Poliza de 01(03) ".
        If Len(Trim(Rs!id_sucursal)) > 0 Then Me.Text = Me.Text & "(" & Trim(Rs!id_sucursal) & ") "
        Me.Text = Me.Text & " [" & Trim(Rs!poliza) & "]"

        CboEmpresa.Text = Trim(Rs!Id_Empresa)

        DPFecha.Value = CDate(Rs!Fecha)
        Txt_Serie.Text = Trim(Rs!serie)
        Msk_NumPoliza.Text = Trim(Rs!numero)
        Txt_FechaCap.Text = Format(Rs!fecha, "dd/MM/yyyy")

        Txt_Concepto.Text = Trim(Rs!concepto)
        Txt_NomCheque.Text = Trim(Rs!nomcheque)

        ' Formats with two decimals, e.g. 1500 becomes 1,500.00 with the current culture's
        ' grouping.
        Msk_ImpCheque.Text = FormatNumber(Rs("impcheque"), 2)

        Txt_Referencia.Text = Trim(Rs!referencia)
        Txt_AutoNumSuc.Text = Trim(Rs!autonumsuc)
        Txt_Usuario.Text = Trim(Rs!usuario)
        Txt_FechaCap.Text = Format(Rs("FechaCap"), "dd/MM/yyyy")
        Txt_Fum.Text = Format(Rs("Fum"), "dd/MM/yyyy HH:mm:ss")

        Me.Text = "Detalle de Poliza Contable : " & Conexiones.sPoliza(Txt_Poliza.Text)

        ' The reader is closed before MuestraPolizaDet, because that method runs another command
        ' on the same connection, and ADO.NET allows only one open reader per connection unless
        ' MARS is enabled.
        Rs.Close()
        Rs = Nothing

        ' Returns True after this call even if the detail fails, because MuestraPolizaDet reports
        ' its own errors.
        Call MuestraPolizaDet()
        Return True
L0:
        If Rs IsNot Nothing AndAlso Not Rs.IsClosed Then Rs.Close()
        Rs = Nothing
        MuestraPoliza = False
        Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( MuestraPoliza )")
        Exit Function
    End Function

    Private Sub MuestraPolizaDet()
        '   ESTA FUNCION MUESTRA EL A DETALLE DE LOS ASIENTOS DE LA POLIZA 

        On Error GoTo L0

        Dim sSql As String
        Dim Rs As SqlDataReader

        ' The counters are reset so that loading again does not add to the old totals.
        NumDebe = 0
        NumHaber = 0
        TotDebe = 0
        TotHaber = 0

        ' EstableceSqlPoliza builds the detail query. GeneraReportePoliza builds the report from
        ' the same query.
        sSql = VOficina.EstableceSqlPoliza(Txt_Poliza.Text)

        Cursor = Cursors.WaitCursor

        Grid.Rows.Clear()

        Dim cmd As New SqlCommand(sSql, Conexiones.Glb_cnnServer)

        Rs = cmd.ExecuteReader()
        If Rs.HasRows Then
            Do While Rs.Read
                Grid.Rows.Add(Trim(Rs("renglon")),
                Trim(Rs!Id_Sucursal),
                Trim(Rs!id_cuentactb),
                Trim(Rs!NomCuentactb),
                FormatNumber(Rs("debe"), 2),
                FormatNumber(Rs("haber"), 2),
                Trim(Rs!concepto),
                Trim(Rs!referencia),
                 Trim(Rs!Sublibro),
                  Trim(Rs!NomSublibro))

                ' A line with a nonzero debit counts as a debit line. Any other line, including
                ' one where both amounts are zero, counts as a credit line.
                If Rs("debe") <> 0 Then
                    NumDebe = NumDebe + 1
                Else
                    NumHaber = NumHaber + 1
                End If
                ' Example: lines (100,0), (0,60) and (0,40) give TotDebe 100, TotHaber 100,
                ' NumDebe 1 and NumHaber 2.
                TotDebe = TotDebe + Rs("debe")
                TotHaber = TotHaber + Rs("haber")
                NumAsientos = NumAsientos + 1
            Loop
        End If

        Cursor = Cursors.Default

        Rs.Close()
        Rs = Nothing

        ' The totals row goes after all data rows and fills only the count, the label and the two
        ' sums.
        Grid.Rows.Add(NumAsientos, "", "TOTALES:", "",
        FormatNumber(TotDebe, 2),
        FormatNumber(TotHaber, 2))

        ' The last row is the totals row, so it gets the highlight.
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightCyan

        Exit Sub

L0:
        If Rs IsNot Nothing AndAlso Not Rs.IsClosed Then Rs.Close()
        Rs = Nothing
        Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( MuestraPolizaDet )")
        Exit Sub
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Reset()
        Me.Close()
    End Sub
    Private Sub Reset()
        CboEmpresa.Text = ""
        Txt_Concepto.Text = ""
        Txt_AutoNumSuc.Text = ""
        Txt_FechaCap.Text = ""
        Txt_Fum.Text = ""
        Txt_NomCheque.Text = ""
        Txt_Poliza.Text = ""
        Txt_Referencia.Text = ""
        Txt_Serie.Text = ""
        Txt_Usuario.Text = ""
    End Sub

    Private Sub frmVerPoliza_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormateaGrid()

        ' The caller must set Txt_Poliza before the form loads. Otherwise the query finds nothing.
        Poliza = Txt_Poliza.Text

        If Not MuestraPoliza() Then
            Reset()
            Me.Close()
        End If
    End Sub

    Private Sub BtnReporte_Click(sender As Object, e As EventArgs) Handles BtnReporte.Click
        ' The report opens only when at least one detail line was loaded.
        If GeneraReportePoliza(Txt_Poliza.Text) Then
            Dim Frm As New FrmReporte
            NombreReporteCrystal = "rptPolizaContable.rpt"
            ' The report file path is built from the global report folder, the module name and the
            ' file name.
            Reporte.Load(GlbRutaAccesoReportes & "\" & Glb_Modulo & "\" & NombreReporteCrystal)
            Reporte.SetDataSource(DtPoliza)
            Frm.Text = "'Reporte de Poliza Contable (" & Conexiones.sPoliza(Txt_Poliza.Text) & ")'"
            Frm.Visor.ReportSource = Reporte
            Frm.WindowState = FormWindowState.Maximized
            Frm.Show()
        End If
    End Sub

    Private Function GeneraReportePoliza(Poliza As String) As Boolean
        On Error GoTo L0
        GeneraReportePoliza = False
        Dim sSql As String
        Dim Rs As SqlDataReader

        Cursor = Cursors.WaitCursor

        sSql = VOficina.EstableceSqlPoliza(Poliza)

        Dim cmd As New SqlCommand(sSql, Conexiones.Glb_cnnServer)
        Rs = cmd.ExecuteReader()

        ' Clearing the table first keeps repeated clicks from adding duplicate rows.
        DtPoliza.Rows.Clear()
        If Rs.HasRows Then
            Do While Rs.Read
                rowTemp = DtPoliza.NewRow()
                rowTemp("Empresa") = Trim(Rs!Id_Empresa)
                rowTemp("Sucursal") = Trim(Rs!id_Sucursal)
                rowTemp("Fecha") = Format(Rs!fecha, "yyyy/MM/dd")
                rowTemp("Poliza") = Trim(Rs!Poliza)
                ' Header values come from the text boxes and repeat on every row, so the report
                ' can group by voucher.
                rowTemp("Serie") = Txt_Serie.Text
                rowTemp("Numero") = Msk_NumPoliza.Text
                rowTemp("Usuario") = Txt_Usuario.Text
                rowTemp("ConceptoPoliza") = Txt_Concepto.Text
                rowTemp("Referencia") = Txt_Referencia.Text
                rowTemp("Renglon") = Trim(Rs!renglon)
                rowTemp("id_cuentaCtb") = Trim(Rs!id_cuentactb)
                rowTemp("Nombre") = Trim(Rs!NomCuentactb)
                rowTemp("ConceptoDet") = Trim(Rs("Concepto"))
                ' Amounts are stored as formatted text, not as numbers.
                rowTemp("Debe") = FormatNumber(Rs("Debe"), 2)
                rowTemp("Haber") = FormatNumber(Rs("Haber"), 2)
                DtPoliza.Rows.Add(rowTemp)
            Loop
            ' True only when the query returned rows. An empty result leaves False and opens no
            ' report.
            GeneraReportePoliza = True
        End If
        Rs.Close()
        Rs = Nothing

        Cursor = Cursors.Default
        Exit Function
L0:
        If Rs IsNot Nothing AndAlso Not Rs.IsClosed Then Rs.Close()
        Rs = Nothing
        Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( GeneraReportePoliza )")
        Exit Function

    End Function
End Class
