''' <summary>
''' Compares warehouse movement debits and credits with accounting policy amounts for a date range,
''' with optional branch and article filters, and shows the result on two tabs: a per-branch summary
''' (GridGral) and a row-by-row detail (Grid). Both fill routines read the same filter controls and
''' call a function that returns a SqlDataReader. Each routine clears its grid, adds rows in column
''' order, drives the progress bar, and writes the row count into the caption. The refresh and
''' export buttons both choose their grid by the selected tab's name. The article box accepts only
''' numeric text, pads it to four digits on Enter, and looks up the article's description.
''' </summary>
Public Class frmCompulsaAlmDiarioDet
    Dim Periodo1 As String
    Dim Periodo2 As String
    Dim Periodo3 As String
    Dim Periodo4 As String
    Dim Periodo5 As String

    Dim TotSaldo As Decimal
    Dim TotSaldoNormal As Decimal
    Dim TotSaldoVencido As Decimal
    Dim TotSaldoxAplicar As Decimal

    Dim TotSaldo1 As Decimal
    Dim TotSaldo2 As Decimal
    Dim TotSaldo3 As Decimal
    Dim TotSaldo4 As Decimal
    Dim TotSaldo5 As Decimal

    Dim iMon As Integer

    Dim Cliente As String
    Dim NombreCliente As String
    Dim RowTemDetalle As DataRow

    ''' <summary>
    ''' Right-aligns every amount column in both grids and colours the summary columns: warehouse
    ''' amounts yellow, accounting amounts green, differences white. The names must match the
    ''' designer columns; an unknown name returns Nothing and the property access then throws.
    ''' </summary>
    Private Sub FormateaGrid()
        GridGral.Columns("ColgDebeAlmacen").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        GridGral.Columns("ColgHaberAlmacen").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        GridGral.Columns("ColgDebeConta").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        GridGral.Columns("ColgHaberConta").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        GridGral.Columns("ColgDifDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        GridGral.Columns("ColgDifHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        GridGral.Columns("ColgDebeAlmacen").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow

        GridGral.Columns("ColgHaberAlmacen").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow

        GridGral.Columns("ColgDebeConta").DefaultCellStyle.BackColor = Color.LightGreen

        GridGral.Columns("ColgHaberConta").DefaultCellStyle.BackColor = Color.LightGreen

        GridGral.Columns("ColgDifDebe").DefaultCellStyle.BackColor = Color.White

        GridGral.Columns("ColgDifHaber").DefaultCellStyle.BackColor = Color.White


        Grid.Columns("ColEntrada").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Grid.Columns("ColSalida").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Grid.Columns("ColCostoNeto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Grid.Columns("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Grid.Columns("ColHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Grid.Columns("ColDebePoliza").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Grid.Columns("ColHaberPoliza").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Grid.Columns("ColDif_Debe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Grid.Columns("ColDif_Haber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

    End Sub


    ''' <summary>
    ''' Formats the grids and fills the branch combo before the user can query, and starts the order
    ''' combo on its first item. iMon is 0 while this setup runs and 1 once it completes.
    ''' </summary>
    Private Sub frmCompulsaAlmDiarioDet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VOficina.btnMostrar(cmdRefrescar)
        iMon = 0

        FormateaGrid()
        pubRellenarCboSucursales(CboSucursalConsulta, True, Glb_TipoSucursales_Contabilidad)
        CboOrdenConsulta.SelectedIndex = 0
        iMon = 1
    End Sub

    ''' <summary>
    ''' Keeps the tab control 40 pixels shorter than the form and gives the detail grid the height
    ''' left below the filter frame. On Error Resume Next skips any assignment that fails during
    ''' resizing instead of raising.
    ''' </summary>
    Private Sub frmCompulsaAlmDiarioDet_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        SSTab.Height = Me.Height - 40
        Grid.Height = SSTab.Height - FrameConsultas.Height - 40
    End Sub





    ''' <summary>
    ''' A tab named "TabGral" loads the summary grid and any other tab loads the detail grid. Export
    ''' uses the same test, so it always targets the grid this button filled.
    ''' </summary>
    Private Sub CmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        If SSTab.SelectedTab.Name = "TabGral" Then
            RellenaGridGral()
        Else
            RellenaGrid()
        End If
    End Sub

    Private Sub RellenaGrid()
        Dim SucursalDes As String
        Dim TxtArticulo1 As String = ""


        ' Blank or whitespace-only article text is sent as an empty string; any other text is
        ' passed exactly as typed, spaces included.
        If Len(Trim(txtArticulo.Text)) = 0 Then
            TxtArticulo1 = ""
        Else
            TxtArticulo1 = txtArticulo.Text
        End If

        If Trim(UCase(CboSucursalConsulta.Text)) = "TODOS" Or Trim(UCase(CboSucursalConsulta.Text)) = "TODAS" Or Trim(UCase(CboSucursalConsulta.Text)) = "0" Then
            SucursalDes = "0"
        Else
            SucursalDes = CboSucursalConsulta.Text
        End If

        ' The start and end dates are formatted by Pub_FechayHora_Str with modes 1 and 2. Using
        ' disposes the reader when the method exits, even if adding a row throws.
        Using Tbl As System.Data.SqlClient.SqlDataReader = CONTA_SP_COMPULSA_CTA_ALM_DET_1(SucursalDes, TxtArticulo1, Pub_FechayHora_Str(DpFechaIni.Value, 1), Pub_FechayHora_Str(DpFechaFin.Value, 2))
        Dim Fila As Integer = 0
        Me.Cursor = Cursors.WaitCursor

        Grid.Rows.Clear()
        Barra.Value = 0
        Grid.Rows.Clear()
        If Tbl.HasRows Then
            ' Values are added by position, so their order must match the designer's column order.
            ' Cost and warehouse amounts go through FormatCurrency, while policy amounts and
            ' differences are stored as read.
            While Tbl.Read()
                Barra.Value = Fila
                '    ColSucursal,     ColFecha,       ColTipo,           ColMovimiento,       ColTipoDocGenero,          ColMovto_Rel,              Articulo,                        Descripcion,        ColEntrada,           ColSalida,           Costo,                          Debe,                    haber,
                Grid.Rows.Add(Trim(Tbl("Sucursal")), Tbl("Fecha"), Trim(Tbl("Tipo")), Trim(Tbl("Movimiento")), Trim(Tbl("TipoDocGenero")), Trim(Tbl("MovtoGenero")), Trim(Tbl("Articulo")), Trim(Tbl("Nombre")), Tbl("entrada"), Tbl("salida"), FormatCurrency(Tbl("costoneto")), FormatCurrency(Tbl("debeAlmacen")), FormatCurrency(Tbl("haberAlmacen")), Trim(Tbl("Serie")), Tbl("Numero"),
                Tbl("Poliza"), Tbl("FechaPoliza"), Tbl("Id_Cuentactb"), Tbl("debePoliza"), Tbl("haberPoliza"), Tbl("Dif_Debe"), Tbl("Dif_Haber"))
                ' Maximum is raised after each row so that Value never passes it. With two rows,
                ' the first pass leaves Value 1 and Maximum 2, and the second leaves Value 2 and
                ' Maximum 3. After the loop, Value is set to Maximum to show the bar full.
                Fila = Fila + 1
                Barra.Value = Barra.Value + 1
                Barra.Maximum = Fila + 1
            End While
        End If

        Me.Cursor = Cursors.Default
        Barra.Value = Barra.Maximum
        ' With 25 rows the caption reads the product name followed by " (25) Registros Encontrados
        ' ".
        Me.Text = My.Application.Info.ProductName + " (" & Fila & ")" + " Registros Encontrados "

        End Using
    End Sub

    Private Sub RellenaGridGral()
        Dim SucursalDes As String
        Dim TxtArticulo1 As String = ""
        Dim Tipo As Integer = 0

        If Len(Trim(txtArticulo.Text)) = 0 Then
            TxtArticulo1 = ""
        Else
            TxtArticulo1 = txtArticulo.Text
        End If

        If Trim(UCase(CboSucursalConsulta.Text)) = "TODOS" Or Trim(UCase(CboSucursalConsulta.Text)) = "TODAS" Or Trim(UCase(CboSucursalConsulta.Text)) = "0" Then
            SucursalDes = "0"
        Else
            SucursalDes = CboSucursalConsulta.Text
        End If
        ' Tipo is the summary query's extra argument: 1 when the per-branch box is checked,
        ' otherwise 0. The detail query takes no such argument, which is why the box is hidden on
        ' that tab.
        If chkDetxSucursal.Checked Then Tipo = 1 Else Tipo = 0
        Using Tbl As System.Data.SqlClient.SqlDataReader = CONTA_SP_COMPULSA_CTA_ALM_DET(SucursalDes, TxtArticulo1, Pub_FechayHora_Str(DpFechaIni.Value, 1), Pub_FechayHora_Str(DpFechaFin.Value, 2), Tipo)
        Dim Fila As Integer = 0
        Me.Cursor = Cursors.WaitCursor

        GridGral.Rows.Clear()
        Barra.Value = 0
        GridGral.Rows.Clear()
        If Tbl.HasRows Then
            While Tbl.Read()
                Barra.Value = Fila


                ' Every amount is passed through FormatNumber with two decimals, so the grid holds
                ' text such as "1,234.50" for 1234.5. Grouping follows the regional settings.
                GridGral.Rows.Add(Trim(Tbl("Sucursal")), Trim(Tbl("Serie")), FormatNumber(Tbl("DebeAlmacen"), 2), FormatNumber(Tbl("HaberAlmacen"), 2), FormatNumber(Tbl("DebePoliza"), 2),
                FormatNumber(Tbl("HaberPoliza"), 2), FormatNumber(Tbl("Dif_Debe"), 2), FormatNumber(Tbl("Dif_Haber"), 2))
                Fila = Fila + 1
                Barra.Value = Barra.Value + 1
                Barra.Maximum = Fila + 1
            End While
        End If

        Me.Cursor = Cursors.Default
        Barra.Value = Barra.Maximum
        Me.Text = My.Application.Info.ProductName + " (" & Fila & ")" + " Registros Encontrados "

        End Using
    End Sub

    ''' <summary>
    ''' Exports only after a Yes answer and shows the wait cursor during export. The grid is picked
    ''' by the same tab-name test as refresh.
    ''' </summary>
    Private Sub BtnExporta_a_Excel_Click(sender As Object, e As EventArgs) Handles BtnExporta_a_Excel.Click
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + vbYesNo, "Exportar a Excel") = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            If SSTab.SelectedTab.Name = "TabGral" Then
                Exporta_a_Excel(GridGral)
            Else
                Exporta_a_Excel(Grid)
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Reset()
        Close()
    End Sub

    ''' <summary>
    ''' Any change that leaves non-blank, non-numeric text empties the box, so typing "12a" clears
    ''' it. The clearing raises this event again with "", which passes the test and stops there.
    ''' </summary>
    Private Sub txtCliente_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtArticulo.TextChanged
        If Not IsNumeric(txtArticulo.Text) And Trim(txtArticulo.Text) <> "" Then
            txtArticulo.Text = ""
        End If
    End Sub

    Private Sub TxtCliente_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtArticulo.GotFocus
        Call pubResalta(txtArticulo)
    End Sub
    ''' <summary>
    ''' On Enter with numeric text, CInt converts the text and the {0:0000} format pads it to four
    ''' digits, so "7" becomes "0007". Focus then moves to the search button.
    ''' </summary>
    Private Sub TxtCliente_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtArticulo.KeyDown
        If IsNumeric(txtArticulo.Text) Then
            If e.KeyCode = Keys.Enter And IsNumeric(txtArticulo.Text) Then
                txtArticulo.Text = String.Format("{0:0000}", CInt(txtArticulo.Text))
                BtnBuscarArticulo.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Marks the Enter character as handled so it is not processed as input. KeyDown has already
    ''' acted on that key.
    ''' </summary>
    Private Sub TxtCliente_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtArticulo.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' The description always comes from TraeArticuloDescripcion, blank text included, so its
    ''' result replaces the cleared value.
    ''' </summary>
    Private Sub TxtCliente_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtArticulo.LostFocus
        If Len(Trim(txtArticulo.Text)) <= 0 Then
            txtNombreArticulo.Text = ""
        End If
        txtNombreArticulo.Text = TraeArticuloDescripcion(txtArticulo.Text)
    End Sub

    ''' <summary>
    ''' Runs the same description lookup on demand. If the lookup raises, On Error Resume Next skips
    ''' the assignment and the box keeps its earlier text.
    ''' </summary>
    Private Sub BtnBuscarArticulo_Click(sender As Object, e As EventArgs) Handles BtnBuscarArticulo.Click
        On Error Resume Next
        If Len(Trim(txtArticulo.Text)) <= 0 Then
            txtNombreArticulo.Text = ""
        End If
        txtNombreArticulo.Text = TraeArticuloDescripcion(txtArticulo.Text)
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridGral.CellContentClick

    End Sub

    ''' <summary>
    ''' The per-branch option only affects the summary query, so it is shown on every tab except
    ''' "TabDet".
    ''' </summary>
    Private Sub SSTab_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SSTab.SelectedIndexChanged
        If SSTab.SelectedTab.Name = "TabDet" Then
            chkDetxSucursal.Visible = False
        Else
            chkDetxSucursal.Visible = True

        End If
    End Sub
End Class
