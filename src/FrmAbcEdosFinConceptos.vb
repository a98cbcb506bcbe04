' Lists the accounting report concepts stored in eeff.ReporteConceptosCtb in a grid, adds new
' concepts and deletes the selected one through the stored-procedure wrappers in Conexiones. On
' load, the order combo is filled and RellenaGrid runs; RellenaGrid gets its SQL from EstableceSql
' and binds parameters according to the same two text boxes, so the two methods must test the same
' conditions. Adding a concept validates three inputs and then sends a seven-value array; deleting
' asks twice, sends the report and concept ids of the current row, and reloads the grid on
' success. Clicking the accounts column opens the accounts form for that row.
Imports System.Data.SqlClient
Imports System.Threading
Public Class FrmAbcEdosFinConceptos

    Dim id As String
    Dim id_detalle As Integer
    Dim tipo As String
    ''' <summary>
    ''' Every message box text and caption is built from this title.
    ''' </summary>
    Dim titulo As String = "Concepto de reporte contable"


    Dim procesoLoading As New ThreadStart(AddressOf Conexiones.MostrarBoxLoading)
    Dim hiloLoading As Thread
    Private Sub FormateaGrid()

    End Sub

    Private Sub ActivaControles()

    End Sub


    ''' <summary>
    ''' Only the concept text is cleared, so the report id, operation and order stay filled for the
    ''' next concept added to the same report.
    ''' </summary>
    Private Sub Reset()
        Me.TxtConRepCont.Clear()

    End Sub

    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    Private Sub FrmAbcEdosFinConceptos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        VOficina.btnMostrar(Me.cmdRefrescar)
        FormateaGrid()
        Me.CboOrden.Items.Clear()
        ' The loop runs i from 0 to 300 and adds i + 1, so the combo offers the orders 1 through
        ' 301.
        For i As Integer = 0 To 300 Step 1
            Me.CboOrden.Items.Add(i + 1)
        Next

        RellenaGrid()
    End Sub

    Private Sub FrmAbcEdosFinConceptos_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        On Error Resume Next
    End Sub


    ''' <summary>
    ''' The numCtas column is a correlated count of the ReportesCtasCtb rows that match the current
    ''' company, this row's report and this row's concept. Fecha falls back to 1990/01/01 when Fum
    ''' is null, and usuario falls back to an empty string when no user matches the left join.
    ''' </summary>
    Private Function EstableceSql() As String
        Dim SqlStr As String = ""
        SqlStr &= " SELECT R.Id_ConceptoCtb,R.ConceptoCtb,R.Id_ReporteContable,R.Operacion,R.Orden,"
        SqlStr &= " COALESCE(U.USUARIO,'') as usuario,COALESCE(R.Fum, '1990/01/01') as Fecha, "
        SqlStr &= " (Select count (*) from [eeff].[ReportesCtasCtb] D where D.Id_Empresa= '" & Glb_Id_Empresa & "'"
        SqlStr &= " And D.id_reportectb= R.Id_ReporteContable "
        SqlStr &= " And D.id_conceptoctb= R.id_conceptoctb )numCtas"
        SqlStr &= " From eeff.ReporteConceptosCtb R "
        SqlStr &= " LEFT JOIN Gob_Usuarios U ON U.usuario = R.Id_Usuario "
        SqlStr &= " WHERE R.Id_ConceptoCtb <> '' "

        ' RellenaGrid adds @Filtro under this same condition; if the two tests differ, the query
        ' names a parameter that was never supplied. For example, the filter "caja" yields LIKE
        ' '%caja%'.
        If Me.TxtFiltro.Text <> "" Then
            SqlStr += " and R.ConceptoCtb like '%' + @Filtro + '%' "
        End If

        If Me.TxtReporteID.Text <> "" Then
            SqlStr &= " and R.Id_ReporteContable = @ReporteID "
        End If

        SqlStr &= " order by R.Orden asc "
        Return SqlStr
    End Function

    Private Sub RellenaGrid()

        ' The reader is opened before the Try block, so an error from ExecuteReader goes to the
        ' caller and Finally only runs once the reader exists.
        Dim Sql_Str As String = EstableceSql()
        Dim Cmb1 As New SqlCommand(Sql_Str, Glb_cnnServer)
        If Me.TxtFiltro.Text <> "" Then
            Cmb1.Parameters.AddWithValue("@Filtro", Me.TxtFiltro.Text.Trim)
        End If
        If Me.TxtReporteID.Text <> "" Then
            Cmb1.Parameters.AddWithValue("@ReporteID", Trim(TxtReporteID.Text))
        End If
        Dim Dta_Datos As SqlDataReader
        Dta_Datos = Cmb1.ExecuteReader
        Try
        Me.Cursor = Cursors.WaitCursor
        ' Rows are cleared before the refill. The values passed to Rows.Add are positional and
        ' must follow the grid's column order: id, concept, report, operation, order, date, user,
        ' account count.
        Grid.Rows.Clear()
        Dim Reg As Integer
        Reg = 0
        If Dta_Datos.HasRows = True Then
            Do While Dta_Datos.Read
                Grid.Rows.Add(
                    Trim(Dta_Datos("Id_ConceptoCtb")),
                    Trim(Dta_Datos("ConceptoCtb")), Trim(Dta_Datos("Id_ReporteContable")),
                    Trim(Dta_Datos("Operacion")), Trim(Dta_Datos("Orden")), Trim(Dta_Datos("Fecha")),
                     Trim(Dta_Datos("Usuario")), Trim(Dta_Datos("numCtas"))
                  )
                Reg += 1
            Loop
        End If
        ' The caption shows the product name and the number of rows read, for example "( 12
        ' Usuarios Encontrados)" for twelve concepts.
        Me.Text = My.Application.Info.ProductName & " ( " & Reg & " Usuarios Encontrados)"

        Me.Cursor = Cursors.Default
        Finally
        Dta_Datos.Close()
        Dta_Datos = Nothing
        End Try

    End Sub


    ''' <summary>
    ''' Reads max(orden)+1 for the rows with the given concept id and writes it into the order
    ''' combo. The query is an aggregate without GROUP BY, so it returns one row even when no
    ''' concept matches; in that case the value is NULL, the combo is left unchanged and the
    ''' function still returns True. A Nothing id is sent as an empty string.
    ''' </summary>
    Public Function TraerDatos(ByVal id As String) As Boolean
        ' Any error jumps to L0, which closes the reader if it is still open, returns False and
        ' shows the error text.
        On Error GoTo L0
        Dim Cmb1 As SqlCommand
        Dim Rs As SqlDataReader
        Dim Sql_Str As String

        Sql_Str = " SELECT max(orden)+1 orden FROM eeff.ReporteConceptosCtb R "
        Sql_Str &= " where R.Id_ConceptoCtb = @Id"

        Cmb1 = New SqlCommand(Sql_Str, Glb_cnnServer)
        Cmb1.Parameters.AddWithValue("@Id", If(id, ""))
        Rs = Cmb1.ExecuteReader

        TraerDatos = False

        If Rs.HasRows = True Then
            Do While Rs.Read
                If Not IsDBNull(Rs("Orden")) Then Me.CboOrden.Text = Rs("Orden")
            Loop
            TraerDatos = True
        End If
        Rs.Close()
        Rs = Nothing
        Exit Function
L0:
        If Rs IsNot Nothing AndAlso Not Rs.IsClosed Then Rs.Close()
        Rs = Nothing
        TraerDatos = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( TraerDatos )")
    End Function

    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click

        ' The checks run in order and stop at the first missing value: concept text, then report
        ' id, then operation.
        If Me.TxtConRepCont.Text = "" Then
            MsgBox("Por favor agregue el " & titulo, MsgBoxStyle.Information, "Agregar " & titulo)
            Exit Sub
        End If

        If Len(Trim(Me.TxtReporteID.Text)) <= 0 Then
            MsgBox("El Id del Reporte no ha sido especificado " & titulo, MsgBoxStyle.Information, "Agregar " & titulo)
            Exit Sub
        End If

        If Me.CboOperacion.Text.Trim = "" Then
            MsgBox("Por favor seleccione la operacion del " & titulo, MsgBoxStyle.Information, "Agregar " & titulo)
            Exit Sub
        End If

        ' Campo(7) declares eight slots, indexes 0 to 7; only 0 through 6 are filled, by position,
        ' for Conexiones.SP_InsertaConRepEdoCtb.
        Dim Campo(7) As String
        Campo(0) = Me.TxtIdconrepcont.Text.Trim
        Campo(1) = Me.TxtConRepCont.Text.Trim
        Campo(2) = Me.TxtReporteID.Text
        ' Only the first character of the operation text is kept. The non-empty check above
        ' ensures Substring(0, 1) has a character to take.
        Campo(3) = Me.CboOperacion.Text.Substring(0, 1)
        Campo(4) = Me.CboOrden.Text.Trim
        ' The timestamp is sent as text in yyyy/MM/dd HH:mm:ss format.
        Campo(5) = Format(Date.Now(), "yyyy/MM/dd HH:mm:ss")
        Campo(6) = Glb_Usuario

        Dim Resultado(2) As String
        Dim x As String()
        x = Conexiones.SP_InsertaConRepEdoCtb(Campo)
        ' Insertion counts as successful when Val of the third returned element is 0. The grid is
        ' not reloaded here; cmdRefrescar reloads it.
        If Val(x(2)) = 0 Then
            MsgBox("El " & titulo & " se ah dado de alta correctamente", MsgBoxStyle.Information, "Agregar " & titulo)
            Me.Cursor = Cursors.Default
            AccionUsuarios = 2
            Reset()
        Else
            MsgBox("El " & titulo & " no ah podido agregarse, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Agregar " & titulo)

        End If

    End Sub

    Private Sub CmdCancela_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancela.MouseEnter
        ' BtnCancelar is true while the pointer is over the cancel or exit button, so focus-loss
        ' handlers such as TxtId_Usuario_LostFocus skip their work when the user is heading for
        ' those buttons.
        BtnCancelar = True
    End Sub

    Private Sub CmdCancela_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancela.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdCancela_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancela.MouseLeave
        BtnCancelar = False
    End Sub

    Private Sub CmdSalir_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSalir.MouseEnter
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSalir.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSalir.MouseLeave
        BtnCancelar = False
    End Sub

    Private Sub CmdSalir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSalir.Click
        Reset()
        Me.Close()
    End Sub

    Private Sub CmbTipo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub TxtId_Usuario_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not BtnCancelar Then
            Select Case AccionUsuarios
                Case 1

            End Select

        End If
    End Sub

    Private Sub CmbEmpresa_LostFocus(sender As Object, e As EventArgs)

    End Sub

    Private Sub TabCaptura_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub FrameAcciones_Enter(sender As Object, e As EventArgs) Handles FrameAcciones.Enter

    End Sub

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick
        ' Only the ColCtas column opens the accounts form. The form's default instance is filled
        ' from the current row and this form's report name, then shown modally.
        If Me.Grid.Columns(e.ColumnIndex).Name.Trim = "ColCtas" Then
            FrmAbcEdosFinancierosCtas.TxtIDconcepto.Text = Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("Colid_conrepctb").Value.ToString
            FrmAbcEdosFinancierosCtas.txtConcepto.Text = Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("Colconrepctb").Value.ToString
            FrmAbcEdosFinancierosCtas.TxtReporteID.Text = Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("Col_idreporte").Value.ToString
            FrmAbcEdosFinancierosCtas.txtNomReporte.Text = Trim(Me.txtNomReporte.Text)
            FrmAbcEdosFinancierosCtas.ShowDialog()
        End If
        ' This message depends only on the grid being empty, not on which column was clicked.
        If Me.Grid.RowCount <= 0 Then
            MsgBox("Por favor selecccione una celda valida.", MsgBoxStyle.Information, "Columna invalida")

        End If
    End Sub

    Private Sub CmdCancela_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdCancela.Click
        ' An empty grid has no current cell to read the ids from, so the handler stops here.
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        If MsgBox("Deseas eliminar el " & titulo, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Eliminar " & titulo) = MsgBoxResult.Yes Then

            ' A second confirmation is asked because the deletion also removes the accounts linked
            ' to the concept.
            If MsgBox("Si Eliminas el " & titulo & " se eliminaran tambienlas cuentas relacionadas, deseas continuar ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Eliminar " & titulo) = MsgBoxResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                Dim Campo(1) As String
                ' The report id goes first and the concept id second, both read from the row of
                ' the current cell.
                Campo(0) = Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("Col_idreporte").Value.ToString
                Campo(1) = Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("Colid_conrepctb").Value.ToString

                Dim Resultado(4) As String
                Dim x As String()
                x = Conexiones.SP_EliminaConRepEdoCtb(Campo)
                ' Unlike the insert result, success here is read from the first returned element.
                If Val(x(0)) = 0 Then
                    MsgBox("El " & titulo & " se ah eliminado correctamente", MsgBoxStyle.Information, "Eliminar " & titulo)
                    Me.Cursor = Cursors.Default

                Else
                    MsgBox("El " & titulo & " no ah podido eliminar, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Eliminar " & titulo)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                ' The grid is reloaded only after a successful deletion; on failure the handler
                ' exits before reaching this line.
                RellenaGrid()
            End If

        End If

    End Sub

End Class
