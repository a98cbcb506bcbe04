' Maintains the SAT code assigned to each level-one and level-two accounting account of the
' company chosen in the main window. RellenaGrid loads matching accounts from Cuentasctb into the
' grid through the query built by EstableceSql, then appends a blank yellow row that the other
' handlers skip. Clicking the activate-edit button opens the SAT code column for editing, and its
' disabled state marks edit mode for the refresh and cell handlers. Codes are typed or picked in a
' selection dialog, checked against the SAT catalogue and highlighted pink when unknown. Saving
' writes every row inside one transaction, then reloads the grid.
Imports System.Data.SqlClient
Public Class frmCuentasCtbCodigoSAT

    ''' <summary>
    ''' Transaction shared by all row updates of one save; it is set back to Nothing after commit or
    ''' rollback.
    ''' </summary>
    Dim Transa As SqlTransaction

    Private Sub FormateaGrid()

        Me.Grid.Columns("ColNivel").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.Grid.Columns("ColCodigoSAT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Me.Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)

    End Sub

    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click

        'Revisar Que No tenga Cambios Pendientes de Guardar
        If Me.CmdActivarEdicion.Enabled = False And Me.Grid.Rows.Count >= 2 Then

            Dim Respuesta As MsgBoxResult

            Respuesta = MsgBox("Aun no se han guardado los cambios Realizados, Si continuas se perderan, Continuar ?",
                                    MsgBoxStyle.Critical + MsgBoxStyle.YesNo,
                                    "Guarda los Cambios Antes de Continuar")

            If Respuesta = MsgBoxResult.No Then
                Exit Sub
            End If

        End If

        RellenaGrid()

    End Sub

    Private Sub frmCuentasCtbCodigoSAT_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        NetVariables.BtnCancelar = True

    End Sub

    Private Sub frmCuentasCtbCodigoSAT_Load(sender As Object, e As EventArgs) Handles Me.Load

        VOficina.btnMostrar(Me.cmdRefrescar)

        FormateaGrid()

        ' Selecting index 0 fixes the initial filter values that EstableceSql reads; the grid
        ' stays empty until the refresh button is used.
        Me.CboBajaConsulta.SelectedIndex = 0
        Me.CboNivelConsulta.SelectedIndex = 0
        Me.CboCuentasMostrar.SelectedIndex = 0

    End Sub

    Private Sub frmAbcConceptos_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged

        ' Any error from the height assignments is ignored, so resizing never interrupts the user.
        On Error Resume Next

        Me.SSTab.Height = Me.Height - 40
        ' The grid takes the tab height minus the filter frame and a 40 pixel margin.
        Me.Grid.Height = Me.SSTab.Height - Me.FrameConsultas.Height - 40

    End Sub

    ''' <summary>
    ''' Builds the SELECT text and adds its parameters to cmd as a side effect, so the caller must
    ''' run the returned text on that same command.
    ''' </summary>
    Private Function EstableceSql(cmd As SqlCommand) As String

        EstableceSql = ""
        Dim Sql As String = ""

        Sql = Sql + " Select "
        Sql = Sql + " Id_Empresa,   "
        Sql = Sql + " id_cuentaCtb, "
        Sql = Sql + " id_mayor,     "
        Sql = Sql + " id_sucursal,  "
        Sql = Sql + " Tipo,         "
        Sql = Sql + " SubTipo,      "
        Sql = Sql + " TipoCuenta,   "
        Sql = Sql + " Orden,        "
        Sql = Sql + " nombre,       "
        Sql = Sql + " nivel,        "
        Sql = Sql + " Naturaleza,   "
        Sql = Sql + " CodigoSAT,    "
        Sql = Sql + " afectable,    "
        Sql = Sql + " Clave1,       "
        Sql = Sql + " Clave2,       "
        Sql = Sql + " Clave3,       "
        Sql = Sql + " Clave4,       "
        Sql = Sql + " Clave5,       "
        Sql = Sql + " Externa,      "
        Sql = Sql + " Baja,         "
        Sql = Sql + " Observaciones,    "
        Sql = Sql + " Estatus,          "
        Sql = Sql + " Fum,              "
        Sql = Sql + " id_Usuario,       "
        Sql = Sql + " Estatus           "

        Sql = Sql + " From Cuentasctb   "

        Sql = Sql + " Where id_CuentaCtb        "
        ' This account id is always excluded from the result.
        Sql = Sql + " <> 'XXXX.XX.XXX.XXXX'     "
        Sql = Sql + " And Id_empresa = @Empresa "
        ' The company filter uses the company combo in the main window, so the list follows
        ' whichever company is selected there.
        cmd.Parameters.AddWithValue("@Empresa", Trim(MdiPrincipal.CboEmpresas.Text))

        If Trim(CboBajaConsulta.Text) <> "TODAS" And Trim(Me.CboBajaConsulta.Text) <> "TODOS" And Len(Trim(CboBajaConsulta.Text)) >= 1 Then
            Sql = Sql + " And Baja = @Baja               "
            cmd.Parameters.AddWithValue("@Baja", Trim(Me.CboBajaConsulta.Text))
        End If

        ' Only accounts whose Nivel is at most 2 are listed.
        Sql = Sql + " And Nivel <= " + "'" + "2" + "'    "

        If Len(Trim(txtFiltroCuenta.Text)) > 0 Then
            ' The filter is a substring match: typing 105 also matches 1105.01, and any % or _ the
            ' user types still acts as a wildcard.
            Sql = Sql + " And id_cuentactb like ('%' + @FiltroCuenta + '%')  "
            cmd.Parameters.AddWithValue("@FiltroCuenta", Trim(Me.txtFiltroCuenta.Text))
        End If

        If Len(Trim(txtFiltroNombre.Text)) > 0 Then
            Sql = Sql + " And Nombre like ('%' + @FiltroNombre + '%')  "
            cmd.Parameters.AddWithValue("@FiltroNombre", Trim(Me.txtFiltroNombre.Text))
        End If

        If Trim(Me.CboCuentasMostrar.Text) <> "" And Trim(Me.CboCuentasMostrar.Text) <> "TODOS" And Trim(Me.CboCuentasMostrar.Text) <> "TODAS" Then
            If Me.CboCuentasMostrar.Text = "ASIGNADAS" Then
                Sql = Sql + " And CodigoSat In (Select Cuenta From CuentasCTBSAT)"
            Else
                Sql = Sql + " And CodigoSat Not In (Select Cuenta From CuentasCTBSAT)"
            End If
        End If

        ' Sorting by company, branch, major account and account keeps sub-accounts directly below
        ' their parent.
        Sql = Sql + " Order By id_Empresa Asc,  Id_Sucursal Asc,    "
        Sql = Sql + " id_mayor Asc, id_CuentaCtb Asc    "

        EstableceSql = Sql

    End Function

    Private Sub RellenaGrid()

        ' Any failure jumps to L0, which restores the cursor, closes the reader and shows the
        ' error text.
        On Error GoTo L0

        Dim cmd As New SqlCommand("", Glb_cnnServer())
        Dim Sql As String = EstableceSql(cmd)
        cmd.CommandText = Sql
        Dim dr As SqlDataReader
        Dim R As Integer

        dr = cmd.ExecuteReader
        Me.Cursor = Cursors.WaitCursor

        Me.Grid.Rows.Clear()
        Me.Barra.Value = 0

        Dim NomCuenta As String = ""

        If dr.HasRows Then

            Do While dr.Read()

                ' Looks up the SAT description once per row; the text checked below marks a code
                ' that is not in the catalogue.
                NomCuenta = TraeNomCuentaCtbSAT(dr("CodigoSAT"))
                ' The seven values fill the columns in order, and the sixth is the ... button that
                ' opens the SAT search.
                Me.Grid.Rows.Add(dr("id_Empresa"),
                                 Trim(dr("id_CuentaCtb")),
                                     Trim(dr("Nombre")),
                                     Trim(dr("Nivel")),
                                     Trim(dr("CodigoSAT")),
                                     Trim("..."),
                                     Trim(NomCuenta))

                If UCase(Trim(NomCuenta)) = "***CUENTA NO EXISTE***" Then
                    Me.Grid.Rows(Me.Grid.Rows.Count - 1).Cells("ColDescripcion").Style.BackColor = Color.LightPink
                End If

                R = R + 1
                ' Maximum is kept one above Value so the bar never fills early; after three rows
                ' Value is 3 and Maximum is 4.
                Me.Barra.Value = R
                Me.Barra.Maximum = R + 1

            Loop

        End If

        dr.Close()
        dr = Nothing

        Me.Barra.Value = Me.Barra.Maximum
        ' The title shows the row count, not counting the blank row added below.
        Me.Text = My.Application.Info.ProductName + " ( " + CStr(R) + " Cuentas Contables Encontradas )"

        Me.Cursor = Cursors.Default

        ' The trailing blank row is excluded by the save loop, by BuscarCuentaSAT and by the
        ' two-row checks elsewhere.
        Me.Grid.Rows.Add("", "", "", "", "", "", "")
        Me.Grid.Rows(Me.Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow

        Exit Sub

L0:
        Me.Cursor = Cursors.Default
        If dr IsNot Nothing Then dr.Close()
        dr = Nothing
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGrid )")

    End Sub

    Private Sub CmdCancela_Click(sender As Object, e As EventArgs)

        Me.Text = My.Application.Info.ProductName

        RellenaGrid()

    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click

        Reset()
        Me.Close()

    End Sub

    Private Sub BtnActivarEdicion_Click(sender As Object, e As EventArgs) Handles CmdActivarEdicion.Click

        ' With only the blank row present there is nothing to edit.
        If Me.Grid.Rows.Count >= 2 Then

            Me.CmdActivarEdicion.Enabled = False
            ' Typing in a cell starts editing; saving or cancelling resets the grid to
            ' programmatic editing.
            Me.Grid.EditMode = DataGridViewEditMode.EditOnKeystroke

            Me.Grid.Columns("ColCodigoSAT").DefaultCellStyle.BackColor = Color.LightGreen
            Me.CmdGuardar.Enabled = True
            Me.CmdCancelar.Enabled = True

        Else

            MsgBox("Selecciona Columnas Para Editar en el Grid", MsgBoxStyle.Critical, "Sin Columnas Editables")

        End If

    End Sub

    Private Sub BtnGuardar_Click(sender As Object, e As EventArgs) Handles CmdGuardar.Click

        Dim Respuesta As MsgBoxResult

        Respuesta = MsgBox("Desea Actualizar los Cambios Realizados a las Cuentas Contables", MsgBoxStyle.Question + MsgBoxStyle.YesNo,
                                "Confirmar Cambios")

        If Respuesta = MsgBoxResult.Yes Then

            Dim Empresa As String
            Dim Cuenta As String
            Dim CodigoSAT As String
            Dim Nivel As String

            ' All updates share one transaction, so a single failure undoes the whole save.
            Transa = Glb_cnnServer().BeginTransaction

            Me.Cursor = Cursors.WaitCursor

            ' The shared flag starts True, and after the loop it alone decides between commit and
            ' rollback.
            ActualizaCodigoSATTodos = True
            Fila = 0

            ' Stops one row short so the trailing blank row is never written.
            While Fila < (Me.Grid.Rows.Count - 1)

                Empresa = Trim(Me.Grid.Rows(Fila).Cells("ColId_Empresa").Value.ToString)
                Cuenta = Trim(Me.Grid.Rows(Fila).Cells("ColId_CuentaCtb").Value.ToString)
                CodigoSAT = Trim(Me.Grid.Rows(Fila).Cells("ColCodigoSAT").Value.ToString)
                Nivel = Trim(Me.Grid.Rows(Fila).Cells("ColNivel").Value.ToString)

                ' Fila is shared with the other methods and advances before the update call.
                Fila = Fila + 1
                ActualizaCodigoSATCuentaCTtb(Empresa, Cuenta, CodigoSAT, Nivel, Transa)

            End While

            If ActualizaCodigoSATTodos = True Then

                Transa.Commit()
                Transa = Nothing
                MsgBox("Los Codigos del SAT en las Cuentas Se Modificaron Correctemente", MsgBoxStyle.Information, "Codigos del Sat Actualizados Correctamente")

            Else

                Transa.Rollback()
                Transa = Nothing
                Me.Cursor = Cursors.Default
                MsgBox("Error Al Actualizar Codigo del SAT, Transaccion Cancelada Por Completo", MsgBoxStyle.Critical, "Actualizacion Cancelada")
                ' After a rollback the grid stays in edit mode with the user's values, so they can
                ' correct and save again.
                Exit Sub

            End If

        End If

        ' Reached after a successful commit or when the user declines to save; both leave edit
        ' mode and reload from the database.
        Me.CmdActivarEdicion.Enabled = True
        Me.Grid.EditMode = DataGridViewEditMode.EditProgrammatically
        Me.Grid.Columns("ColDescripcion").DefaultCellStyle.BackColor = Color.White
        Me.Grid.Columns("ColCodigoSAT").DefaultCellStyle.BackColor = Color.White
        Me.CmdGuardar.Enabled = False
        Me.CmdCancelar.Enabled = False
        Me.Cursor = Cursors.Default

        RellenaGrid()

    End Sub

    Private Sub BtnCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click

        MsgBox("Edicion Cancelada", MsgBoxStyle.Information, "Edicion Cancelada")

        Me.CmdActivarEdicion.Enabled = True
        Me.Grid.EditMode = DataGridViewEditMode.EditProgrammatically
        Me.Grid.Columns("ColDescripcion").DefaultCellStyle.BackColor = Color.White
        Me.Grid.Columns("ColCodigoSAT").DefaultCellStyle.BackColor = Color.White

        Me.CmdGuardar.Enabled = False
        Me.CmdCancelar.Enabled = False

        ' Reloading from the database discards every value edited in the grid.
        RellenaGrid()

    End Sub

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) _
                                            Handles Grid.CellContentClick

        ' Column 5 is the ... button column; the search opens only while edit mode is on.
        If Me.Grid.CurrentCell.ColumnIndex = 5 And Me.CmdActivarEdicion.Enabled = False Then
            BuscarCuentaSAT()
        End If

    End Sub

    Private Sub BuscarCuentaSAT()

        Fila = Me.Grid.CurrentCell.RowIndex
        ' Cleared before opening the dialog, so if the dialog sets no code, the row's code and
        ' description are cleared.
        NumCuentaContableSAT = ""

        Dim CodigoSAT As String = Me.Grid.Rows(Fila).Cells("ColCodigoSAT").Value

        If Me.Grid.Rows.Count > 1 Then

            ' The last row is the blank row and cannot be assigned a code.
            If Me.Grid.CurrentCell.RowIndex < Me.Grid.Rows.Count - 1 Then

                If Me.Grid.CurrentCell.ColumnIndex >= 4 And Me.Grid.CurrentCell.ColumnIndex <= 5 Then

                    ' The current cell value becomes the dialog's starting filter, so text typed
                    ' in the cell acts as a search term.
                    FrmSelCuentaContableSAT.txtFiltro.Text = CodigoSAT
                    FrmSelCuentaContableSAT.ShowDialog()

                    CodigoSAT = NumCuentaContableSAT

                    If Trim(CodigoSAT) = "" Then

                        Me.Grid.Rows(Fila).Cells("ColCodigoSAT").Value = ""
                        Me.Grid.Rows(Fila).Cells("ColDescripcion").Value = ""

                        Me.Grid.Rows(Fila).Cells("ColDescripcion").Style.BackColor = Color.White
                        Me.Grid.Rows(Fila).Cells("ColCodigoSAT").Style.BackColor = Color.White

                        Exit Sub

                    Else

                        Me.Grid.Rows(Fila).Cells("ColCodigoSAT").Value = Trim(CodigoSAT)
                        Me.Grid.Rows(Fila).Cells("ColDescripcion").Value = TraeNomCuentaCtbSAT(CodigoSAT)

                        ' A count of zero or less means the code is not in the SAT catalogue, and
                        ' the description turns pink.
                        If ExisteCuentaCtbSAT(CodigoSAT) <= 0 Then
                            Me.Grid.Rows(Fila).Cells("ColDescripcion").Style.BackColor = Color.LightPink
                        Else
                            Me.Grid.Rows(Fila).Cells("ColDescripcion").Style.BackColor = Color.White
                        End If

                    End If

                End If

            End If

        End If

    End Sub

    Private Sub CmdCancelar_MouseHover(sender As Object, e As EventArgs) Handles CmdCancelar.MouseHover

        ' The shared flag is True while the pointer is over the cancel button and False once it
        ' leaves; closing the form also sets it True.
        NetVariables.BtnCancelar = True

    End Sub

    Private Sub CmdCancelar_MouseLeave(sender As Object, e As EventArgs) Handles CmdCancelar.MouseLeave

        NetVariables.BtnCancelar = False

    End Sub

    Private Sub Grid_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellEndEdit

        Dim NombreColumna As String = Me.Grid.Columns(e.ColumnIndex).Name

        Fila = Me.Grid.CurrentCell.RowIndex
        ' Fila points at the current cell's row, and BuscarCuentaSAT reads that same row when
        ' called below.
        Dim CodigoSAT As String = Me.Grid.Rows(Fila).Cells("ColCodigoSAT").Value

        If NombreColumna.Equals("ColCodigoSAT") Then

            ' Non-numeric text is treated as a search term and opens the selection dialog instead
            ' of a direct lookup.
            If Not IsNumeric(CodigoSAT) And Trim(CodigoSAT) <> "" Then
                BuscarCuentaSAT()
                Exit Sub
            End If

            If Trim(CodigoSAT) <> "" Then
                Me.Grid.Rows(Fila).Cells("ColDescripcion").Value = TraeNomCuentaCtbSAT(CodigoSAT)
            Else
                ' An empty entry removes the code and clears the description and its highlight.
                Me.Grid.Rows(Fila).Cells("ColCodigoSAT").Value = ""
                Me.Grid.Rows(Fila).Cells("ColDescripcion").Value = ""

                Me.Grid.Rows(Fila).Cells("ColDescripcion").Style.BackColor = Color.White
                Me.Grid.Rows(Fila).Cells("ColCodigoSAT").Style.BackColor = Color.White
                Exit Sub
            End If

            ' A numeric code gets its description looked up, and pink marks a code that is not in
            ' the catalogue.
            If ExisteCuentaCtbSAT(CodigoSAT) <= 0 Then
                Me.Grid.Rows(Fila).Cells("ColDescripcion").Style.BackColor = Color.LightPink
            Else
                Me.Grid.Rows(Fila).Cells("ColDescripcion").Style.BackColor = Color.White
            End If


        End If

    End Sub

    Private Sub BtnExporta_a_Excel_Click(sender As Object, e As EventArgs) Handles BtnExporta_a_Excel.Click

        Dim Respuesta As MsgBoxResult

        Respuesta = MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel",
                            MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exportar a Excel")

        If Respuesta = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            ' Exports the grid as it is shown, including the trailing blank row and any unsaved
            ' edits.
            Exporta_a_Excel(Me.Grid)
            Me.Cursor = Cursors.Default
        End If

    End Sub

End Class
