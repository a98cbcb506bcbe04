' Lists the current company's pólizas whose series has Rel_Comprobante = 1 and compares each
' póliza's Debe with the sum of the comprobante totals related to it. On load the series combo is
' filled, and Refrescar runs EstableceSql and then RellenaGrid with the date, series and number
' filters. Clicking a póliza cell opens frmVerCtbPoliza read-only, and clicking the comprobante
' total opens FrmAgregaXMLaPoliza for that row. Queries use the shared connection Glb_cnnServer
' and the company in Glb_Id_Empresa.
Imports System.Data.SqlClient

Public Class FrmRelPolizaComprobantes

    Dim Usuario As String
    ''' <summary>
    ''' Set to 1 by cmdNuevo_Click when the form enters new-entry mode.
    ''' </summary>
    Dim iAccionMovMaq As Integer
    Dim QR As String


    Private Sub FormateaGrid()
    End Sub

    Private Sub ActivaControles()
    End Sub

    Private Sub DesActivaControles()
    End Sub

    Private Sub ActivaAcciones()

    End Sub

    Private Sub ActivaOpciones()
    End Sub

    Private Sub DesActivaAcciones()

    End Sub

    Private Sub DesActivaOpciones()

    End Sub

    Private Sub Reset()
    End Sub

    ''' <summary>
    ''' Re-runs the query with whatever filters are currently on screen.
    ''' </summary>
    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    ''' <summary>
    ''' Switches to entry mode: hides the action buttons, shows the option buttons and controls,
    ''' clears the form and retitles the window.
    ''' </summary>
    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        iAccionMovMaq = 1
        DesActivaAcciones()
        ActivaOpciones()
        ActivaControles()
        Reset()

        Me.Text = My.Application.Info.ProductName & " ( Nuevo Usuario )"
    End Sub


    ''' <summary>
    ''' Setting SelectedIndex to 0 requires pubRellenarCboSeries to have added at least one series,
    ''' otherwise the assignment throws.
    ''' </summary>
    Private Sub FrmInventarioSistemas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VOficina.btnMostrar(cmdRefrescar)

        FormateaGrid()
        pubRellenarCboSeries(CboSerie, Trim(Glb_Id_Empresa), True, Trim(CboSerie.Text))
        CboSerie.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Each height is what remains after the fixed frames and a 40-pixel margin: a 600 form with an
    ''' 80 FrameAcciones gives SSTab 480, and with a 100 FrameConsultas the Grid gets 340. Any
    ''' resize error is ignored.
    ''' </summary>
    Private Sub FrmInventarioSistemas_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        Me.SSTab.Height = Me.Height - FrameAcciones.Height - 40
        Me.Grid.Height = SSTab.Height - FrameConsultas.Height - 40
    End Sub

    ''' <summary>
    ''' TotalComprobante comes from a correlated subquery that sums Rel_PolizaComprobantes.Total per
    ''' póliza and gives 0 when there are none.
    ''' </summary>
    Private Function EstableceSql() As String

        Dim Sq As String
        Sq = " "


        Sq = Sq + " SELECT P.poliza, P.fecha, coalesce(P.Debe,0) as TotalPoliza,P.Concepto,P.Referencia, "
        Sq = Sq + " coalesce((SELECT SUM(R.Total) FROM [Rel_PolizaComprobantes] R "
        Sq = Sq + " WHERE R.poliza = P.poliza),0) as TotalComprobante "
        Sq = Sq + " FROM Polizas P INNER JOIN "
        Sq = Sq + " series S ON P.Serie = S.serie AND p.Id_Empresa=s.id_empresa "
        Sq = Sq + " WHERE S.Rel_Comprobante = 1 "
        ' "TODAS" in any letter case drops the series filter, and the @Serie parameter added in
        ' RellenaGrid then goes unused.
        If UCase(Trim(CboSerie.Text)) <> "TODAS" Then
            Sq = Sq + " AND S.serie = @Serie"
        End If
        ' Both dates are written as yyyy/MM/dd text, and BETWEEN includes both ends of the range.
        Sq = Sq + " AND (P.fecha BETWEEN '" & Format(DtpDe.Value, "yyyy/MM/dd") & "' AND '" & Format(DtpA.Value, "yyyy/MM/dd") & "') "
        Sq = Sq + " AND  P.Id_Empresa = @Id_Empresa "
        ' The number range applies only when both boxes are filled, so a single bound alone is
        ' ignored.
        If txtInicio.Text <> "" And txtFinal.Text <> "" Then
            Sq = Sq + " and Numero >= @Inicio and Numero <= @Final"
        End If
        ' Keeps only pólizas whose Debe differs from the related total. A NULL Debe never passes,
        ' because a comparison with NULL is not true.
        If chkFolio.Checked Then
            Sq = Sq + " And P.Debe <> COALESCE((select sum(Total) from Rel_PolizaComprobantes R where r.Poliza =p.Poliza),0) "
        End If
        Sq = Sq + " ORDER By P.Fecha Asc "

        EstableceSql = Sq
    End Function

    ''' <summary>
    ''' Clears the grid and adds one row per póliza, pink when the totals differ and light yellow
    ''' when they match. It puts the count in the title and appends a blank yellow row at the end.
    ''' </summary>
    Private Sub RellenaGrid()
        Dim Sql As String
        Dim Cont As Integer

        Sql = EstableceSql()

        Dim Cmd As New SqlCommand(Sql, Glb_cnnServer)
        ' All four parameters are always added, whether or not the SQL uses them. Val turns empty
        ' or non-numeric text into 0.
        Cmd.Parameters.AddWithValue("@Serie", CboSerie.Text)
        Cmd.Parameters.AddWithValue("@Id_Empresa", Glb_Id_Empresa & "")
        Cmd.Parameters.AddWithValue("@Inicio", Val(txtInicio.Text))
        Cmd.Parameters.AddWithValue("@Final", Val(txtFinal.Text))
        Dim Rs As SqlDataReader
        Rs = Cmd.ExecuteReader
        Try

        Me.Cursor = Cursors.WaitCursor

        Grid.Rows.Clear()
        If Rs.HasRows = True Then
            While Rs.Read
                ' Fecha is shown as dd/MM/yyyy and both totals are rounded to 2 decimals for
                ' display only.
                Grid.Rows.Add(Format(Rs!Fecha, "dd/MM/yyyy"), Trim(Rs!Poliza), Trim(Rs!Concepto), Trim(Rs!Referencia), FormatNumber(Rs!TotalPoliza, 2), FormatNumber(Rs!TotalComprobante, 2))
                ' Compares the raw values, not the formatted text: 100.004 against 100 shows
                ' 100.00 twice yet still turns pink.
                If CDbl(Rs!TotalPoliza) <> CDbl(Rs!TotalComprobante) Then
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightPink
                Else
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow
                End If
                Cont = Cont + 1
            End While
        End If
        Me.Text = My.Application.Info.ProductName & " ( " & Cont & " Registros Encontrados)"

        Me.Cursor = Cursors.Default
        ' Its ColPoliza cell is empty, so Grid_CellContentClick exits without opening anything for
        ' this row.
        Grid.Rows.Add("", "", "", "", "", "")
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow

        Finally
            ' Closing the reader frees the shared connection for the next command.
            Rs.Close()
        End Try
        Rs = Nothing
    End Sub


    ''' <summary>
    ''' Deletes the XmlUsuarios rows with the trimmed id. It returns True on success, or shows the
    ''' error and returns False.
    ''' </summary>
    Private Function EliminaUsuarios(ByVal id_usuario As String) As Boolean
        On Error GoTo Guardar_Error
        Dim Sq As String
        Dim Cmd As SqlClient.SqlCommand
        Sq = ""
        Sq = Sq & " Delete XmlUsuarios    "
        Sq = Sq & " Where  id_Usuario     = @id_Usuario "
        Cmd = New SqlClient.SqlCommand(Sq, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@id_Usuario", Trim(id_usuario))
        Cmd.ExecuteNonQuery()

        EliminaUsuarios = True
        Exit Function
Guardar_Error:
        EliminaUsuarios = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( EliminaUsuarios )")
    End Function

    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' AccionUsuarios codes 1, 2 and 4 to 7 warn before resetting, 3 resets silently, and any other
    ''' value only restores the title.
    ''' </summary>
    Private Sub CmdCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Select Case AccionUsuarios
            Case 1, 2, 4, 5, 6, 7 'Agregar, Editar, Eliminar

                MsgBox("Accion Cancelada", MsgBoxStyle.Exclamation, "Cancelar")
                Reset()
                SSTab.SelectedTab = TabConsulta
                ActivaAcciones()
                DesActivaOpciones()
            Case 3 'Consulta
                Reset()
                SSTab.SelectedTab = TabConsulta
                ActivaAcciones()
                DesActivaOpciones()
        End Select
        Me.Text = My.Application.Info.ProductName
    End Sub

    Private Sub CmdCancela_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Raised while the pointer is over a cancel or exit button and cleared when it leaves.
        BtnCancelar = True
    End Sub

    Private Sub CmdCancela_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
        BtnCancelar = True
    End Sub

    Private Sub CmdCancela_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        BtnCancelar = False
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

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        Reset()
        Me.Close()
    End Sub

    Private Sub CmbTipo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Exports only after the user confirms, and shows the wait cursor during Exporta_a_Excel.
    ''' </summary>
    Private Sub BtnExporta_a_Excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exportar a Excel") = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub CmbEmpresa_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub txtCorreo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub txtRespAnt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Both ColPoliza and ColCPoliza open the póliza viewer. The clicked row is taken from
    ''' CurrentCell, not from e.RowIndex.
    ''' </summary>
    Private Sub Grid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellContentClick
        If Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLPOLIZA" Or Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLCPOLIZA" Then
            Dim Poliza As String
            If Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLPOLIZA" Then
                Poliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColPoliza").Value.ToString)
            Else
                Poliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColCPoliza").Value.ToString)
            End If

            If Trim(Poliza) = "" Then
                Exit Sub
            End If
            frmVerCtbPoliza.TxtPoliza.Text = Poliza
            frmVerCtbPoliza.CmbEmpresa.Text = Glb_Id_Empresa
            frmVerCtbPoliza.TxtAccion.Text = "CONSULTA"
            frmVerCtbPoliza.ShowDialog()
            frmVerCtbPoliza.Close()
            ' Clearing the default form instance makes the next click create a fresh viewer.
            frmVerCtbPoliza = Nothing
        End If
        ' The total cell opens FrmAgregaXMLaPoliza prefilled with this row's póliza, date, total
        ' and concept.
        If Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLTOTALCOMPROBANTE" Or Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLTOTALCOMPROBANTE" Then
            If Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColPoliza").Value.ToString) = "" Then
                Exit Sub
            End If
            FrmAgregaXMLaPoliza.txtPoliza.Text = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColPoliza").Value.ToString
            FrmAgregaXMLaPoliza.dtpFechaPoliza.Value = CDate(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColFecha").Value)
            FrmAgregaXMLaPoliza.txtTotalPoliza.Text = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColTotalPoliza").Value.ToString
            FrmAgregaXMLaPoliza.txtConcepto.Text = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColConcepto").Value.ToString
            ' The window is restored to normal size before it is shown modally.
            FrmAgregaXMLaPoliza.WindowState = FormWindowState.Normal
            FrmAgregaXMLaPoliza.ShowDialog()
        End If
    End Sub

    Private Sub TxtId_Usuario_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub TxtNombre_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

End Class
