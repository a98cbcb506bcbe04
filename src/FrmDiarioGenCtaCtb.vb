''' <summary>
''' A form that lists general-journal detail lines for the company chosen in the main window,
''' grouped by accounting account with a debit/credit subtotal after each group. On load it formats
''' the grid and fills the series combo. The refresh button calls RellenaGrid, which builds its
''' query through EstableceSql, binds the company, series and number range as parameters, and
''' streams the reader into the grid. The export button hands the finished grid to
''' Conexiones.Exporta_a_Excel.
''' </summary>
Public Class FrmDiarioGenCtaCtb

#Region "Declaraciones"
#End Region
    ''' <summary>
    ''' Dates are centred with a yellow background; debit and credit amounts are right-aligned so
    ''' decimals line up.
    ''' </summary>
    Private Sub FormateaGrid()

        'Con Grid
        Grid.Columns("ColFecha").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Grid.Columns("ColFecha").DefaultCellStyle.BackColor = Color.Yellow

        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)

    End Sub

    Private Sub frmDiarioRS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The refresh button is shown before the series combo is filled.
        VOficina.btnMostrar(cmdRefrescar)

        FormateaGrid()

        ' The series list depends on the company selected in the main window. Index 0 is selected
        ' so a series is already active before the first query.
        Conexiones.pubRellenarCboSeries(CboSerie, Trim(MdiPrincipal.CboEmpresas.Text), True, Trim(CboSerie.Text))
        CboSerie.SelectedIndex = 0
    End Sub

    Private Sub frmDiarioRS_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Resize errors are ignored, for example a negative height when the form is shrunk below
        ' the query frame.
        On Error Resume Next

        ' The tab fills the height left under the query frame, minus a 40-pixel margin.
        Me.SSTab.Height = Me.Height - Me.FrameConsultas.Height - 40

    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

    Private Function EstableceSql() As String

        Dim Sql As String = ""

        Sql = Sql & " Select            "
        Sql = Sql & " P.fecha AS Fecha, "
        Sql = Sql & " P.poliza,         "
        Sql = Sql & " P.serie,          "
        Sql = Sql & " P.numero,         "
        Sql = Sql & " PD.id_cuentactb,  "
        Sql = Sql & " PD.debe,          "
        Sql = Sql & " PD.haber,         "
        Sql = Sql & " PD.concepto,      "
        Sql = Sql & " C.Nombre          "
        Sql = Sql & " From Polizas P, PolizasDet PD, CuentasCtb C   "
        Sql = Sql & " Where P.poliza     = PD.poliza                "
        Sql = Sql & " And C.id_cuentactb = PD.id_cuentactb          "
        Sql = Sql & " And C.id_empresa   = PD.id_empresa            "
        Sql = Sql & " And P.id_empresa   = @IdEmpresa"
        If ((Trim(CboSerie.Text) <> "TODAS" And Trim(CboSerie.Text) <> "TODOS") And Trim(CboSerie.Text) <> "") Then
            Sql = Sql & " And PD.Serie = @Serie                  "
        End If
        ' Each end of the number range is applied only when its box is not blank.
        If Len(Trim(TxtNumeroInicial.Text)) > 0 Then
            Sql = Sql & " And PD.Numero >= @NumeroInicial        "
        End If
        If Len(Trim(TxtNumeroFinal.Text)) > 0 Then
            Sql = Sql & " And PD.Numero <= @NumeroFinal          "
        End If
        ' Dates are written into the text as yyyy/MM/dd literals and are not parameters.
        Sql = Sql & " And   P.Fecha >= '" & Format(Me.dpFechaIni.Value, "yyyy/MM/dd") & "' "
        Sql = Sql & " And   P.Fecha <= '" & Format(Me.dpFechaFin.Value, "yyyy/MM/dd") & "' "
        ' Ordering by account first is what lets RellenaGrid close a subtotal whenever the account
        ' changes.
        Sql = Sql & " Order By PD.id_cuentactb,P.fecha, P.poliza                        "

        EstableceSql = Sql

    End Function


    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        Call RellenaGrid()
    End Sub

    Public Sub RellenaGrid()

        On Error GoTo L0

        Dim StrSql As String
        Dim Cont As Integer = 0
        Dim ContCtas As Integer = 0
        Dim CtaAnt As String
        Dim TotalDebe As Decimal = 0
        Dim TotalHaber As Decimal = 0

        Me.Cursor = Cursors.WaitCursor

        StrSql = EstableceSql()

        Grid.Rows.Clear()
        Barra.Value = 0

        Dim Cmd As New SqlClient.SqlCommand(StrSql, Conexiones.Glb_cnnServer())
        ' All four parameters are always bound, even when EstableceSql left their conditions out.
        Cmd.Parameters.AddWithValue("@IdEmpresa", Trim(MdiPrincipal.CboEmpresas.Text))
        Cmd.Parameters.AddWithValue("@Serie", Trim(CboSerie.Text))
        Cmd.Parameters.AddWithValue("@NumeroInicial", Trim(TxtNumeroInicial.Text))
        Cmd.Parameters.AddWithValue("@NumeroFinal", Trim(TxtNumeroFinal.Text))
        Dim Dr As SqlClient.SqlDataReader = Cmd.ExecuteReader

        CtaAnt = ""
        ContCtas = 0

        If Dr.HasRows() = True Then

            Do While Dr.Read
                ' A subtotal row is emitted when the account differs from the previous row's
                ' account. The Cont >= 1 guard stops a subtotal before the first row. For accounts
                ' A, A, B, a subtotal appears between the second and third rows.
                If CtaAnt <> Trim(Dr!id_CuentaCtb) And Cont >= 1 Then
                    Grid.Rows.Add("", "", "", "Total Por Cuenta Contable :", FormatNumber(TotalDebe, 2), FormatNumber(TotalHaber, 2))
                    ' Cyan marks a balanced account and pink an unbalanced one.
                    If TotalDebe = TotalHaber Then
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Cyan
                    Else
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightPink
                    End If
                    TotalDebe = 0
                    TotalHaber = 0
                    'Contador Monitor
                    ContCtas = ContCtas + 1
                End If
                Grid.Rows.Add(Format(Dr!Fecha, "dd/MM/yyyy"), Trim(Dr!Serie) + "_" & Dr!numero, Trim(Dr!Id_cuentactb), Trim(Dr!Nombre), FormatNumber(Dr!Debe, 2), FormatNumber(Dr!Haber, 2), Trim(Dr!Concepto))
                TotalDebe = TotalDebe + CDec(Dr!Debe)
                TotalHaber = TotalHaber + CDec(Dr!Haber)
                CtaAnt = Trim(Dr!id_CuentaCtb)
                Cont = Cont + 1
                ' Maximum stays one step above Value, so the next iteration's Value never exceeds
                ' it.
                Barra.Value = Cont
                Barra.Maximum = Cont + 1
                'Contador Monitor
                If Cont = 1 Then
                    ContCtas = ContCtas + 1
                End If
            Loop
        End If

        ' The last group has no following account change, so its subtotal is added here. With no
        ' rows it is still added with 0.00/0.00 and shows cyan.
        Grid.Rows.Add("", "", "", "Total Por Cuenta Contable :", FormatNumber(TotalDebe, 2), FormatNumber(TotalHaber, 2))
        If TotalDebe = TotalHaber Then
            Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Cyan
        Else
            Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightPink
        End If

        Barra.Value = Barra.Maximum

        Me.Cursor = Cursors.Default

        Dr.Close()
        Dr = Nothing

        ' The title reports Cont detail lines and ContCtas distinct accounts.
        Me.Text = Application.ProductName + " Consulta en Diario General Por Cuentas ( " & Cont & " ) Asientos De (" & ContCtas & ") Cuentas Contables Diferentes"

        Exit Sub

L0:
        ' The reader is closed and the cursor restored before the error is shown.
        If Dr IsNot Nothing Then Dr.Close()
        Dr = Nothing

        Me.Cursor = Cursors.Default

        MsgBox(Err.Description, vbOKOnly, "Error ( Error al Cargar Grid )")

    End Sub

    ''' <summary>
    ''' No Handles clause is attached, so this runs only if wired elsewhere. It refills the series
    ''' the same way as the Load handler.
    ''' </summary>
    Private Sub CboEmpresaConsulta_LostFocus(sender As Object, e As EventArgs)

        Conexiones.pubRellenarCboSeries(CboSerie, Trim(MdiPrincipal.CboEmpresas.Text), True, Trim(CboSerie.Text))
        CboSerie.SelectedIndex = 0

    End Sub

    Private Sub BtnExporta_a_Excel_Click(sender As Object, e As EventArgs) Handles BtnExporta_a_Excel.Click

        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", vbQuestion + vbYesNo, "Exportar a Excel") = vbYes Then
            Me.Cursor = Cursors.WaitCursor
            ' The wait cursor covers the export. The grid is passed as displayed, subtotal rows
            ' included.
            Call Conexiones.Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If

    End Sub
End Class
