''' <summary>
''' Maintains the financial reports stored in eeff.ReportesCtb. A grid on the consult tab lists
''' active reports with their concept and account-detail counts, and a capture tab edits one
''' report's name. The integer AccionRepEdoFin holds the current mode (0 idle, 1 new, 2 modify, 4
''' consult or delete, 5 concepts). The button that starts an action sets it; CmdAceptar reads it to
''' choose the insert or update call, and ResetTABS reads it to choose the tab to show.
''' SSTab_Selecting opens a tab other than the concepts tab only right after code sets iSelectTab to
''' 1. Clicking a concept count builds the concepts tab on demand and embeds a concepts form in it.
''' </summary>
Public Class FrmAbcEdosFinancieros

    ''' <summary>
    ''' Id_ReporteContable of the grid row picked for modify or consult, kept as text because the
    ''' key column is compared as a string.
    ''' </summary>
    Dim id As String
    Dim id_detalle As Integer
    Dim tipo As String
    ''' <summary>
    ''' Shared wording for message boxes and their captions, so every prompt names the same entity.
    ''' </summary>
    Dim titulo As String = "Reporte Financiero"
    ''' <summary>
    ''' Mode flag read by CmdAceptar, ResetTABS and the LostFocus handler; it must be set before
    ''' ResetTABS runs, because ResetTABS picks the tab from its current value.
    ''' </summary>
    Dim AccionRepEdoFin As Integer
    ''' <summary>
    ''' One-shot permission for SSTab_Selecting: ResetTABS sets it to 1 just before selecting a tab
    ''' in code, and the handler consumes it by setting it back to 0, so later user clicks on the
    ''' capture or consult tabs are cancelled.
    ''' </summary>
    Dim iSelectTab As Integer

    'Cargar en segundo plano-------
    Dim procesoLoading As New Threading.ThreadStart(AddressOf Conexiones.MostrarBoxLoading)
    ''' <summary>
    ''' When started with procesoLoading, this thread calls Conexiones.MostrarBoxLoading outside the
    ''' UI thread.
    ''' </summary>
    Dim hiloLoading As Threading.Thread
    '------------------------------

    Private Sub FormateaGrid()
        ' The count columns hold short numbers, so they are centered; the names must match the
        ' columns defined on the grid or the lookup fails.
        Grid.Columns("ColNumConceptos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColNumDetCtas").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
    End Sub

    Private Sub ActivaControles()
        TxtRepCont.Enabled = True
    End Sub

    Private Sub DesActivaControles()
        TxtRepCont.Enabled = False
    End Sub

    Private Sub ActivaAcciones()
        cmdNuevo.Enabled = True
        cmdModificar.Enabled = True
        cmdConsultar.Enabled = True
        cmdRefrescar.Enabled = True
        cmdEliminar.Enabled = True
        TxtFiltro.Enabled = True
    End Sub

    Private Sub ActivaOpciones()
        CmdAceptar.Enabled = True
        CmdCancela.Enabled = True
    End Sub

    Private Sub DesActivaAcciones()
        cmdNuevo.Enabled = False
        cmdModificar.Enabled = False
        cmdConsultar.Enabled = False
        cmdEliminar.Enabled = False
        cmdRefrescar.Enabled = False
        TxtFiltro.Enabled = False
    End Sub

    Private Sub DesActivaOpciones()
        CmdAceptar.Enabled = False
        CmdCancela.Enabled = False
    End Sub

    ''' <summary>
    ''' Clears only the report name and user boxes; the id and date boxes keep their last values
    ''' until TraerDatos or the Load handler fills them again.
    ''' </summary>
    Private Sub Reset()

        TxtRepCont.Clear()
        TxtUsuario.Clear()
    End Sub

    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click
        ' Mode 1 must be set before ResetTABS so that it switches to TabCaptura instead of the
        ' consult tab.
        AccionRepEdoFin = 1
        DesActivaAcciones()
        ActivaOpciones()
        ActivaControles()
        Reset()
        ResetTABS()
        Me.Text = My.Application.Info.ProductName & " ( Nuevo Registro )"
    End Sub

    Private Sub FrmAbcEdosFinancieros_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FormateaGrid()
        TxtFum.Text = Date.Now
        TxtUsuario.Text = Glb_Id_Usuario

        ' Trim and UCase make the profile check ignore spaces and letter case; for other profiles
        ' EvaluarAcciones is not called and the four buttons keep their designer state.
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then
            EvaluarAcciones(Me.Name, cmdNuevo, cmdModificar, cmdConsultar, cmdEliminar)
        End If

    End Sub

    Private Sub FrmAbcEdosFinancieros_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        ' The tab fills the form height minus the action frame and a 10-pixel gap, and the grid
        ' fills the tab minus the query frame and another gap; for example, a 600-pixel form with
        ' an 80-pixel action frame gives a 510-pixel tab, and with a 100-pixel query frame a
        ' 400-pixel grid.
        SSTab.Height = Me.Height - FrameAcciones.Height - 10
        Grid.Height = SSTab.Height - FrameConsultas.Height - 10
    End Sub

    Private Sub cmdModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModificar.Click
        ' With an empty grid there is no current row, so reading Grid.CurrentCell below would
        ' fail.
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevamente", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        TxtIdrepcont.Enabled = False
        TxtFum.Enabled = False
        TxtUsuario.Enabled = False

        AccionRepEdoFin = 2
        id = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("Colid_repcontable").Value.ToString
        tipo = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("Colrepcontable").Value.ToString

        ' The capture controls are switched on only when the key still exists in the table;
        ' otherwise the form stays in list mode and the user is told to refresh.
        If TraerDatos(id) Then
            ActivaControles()
            ActivaOpciones()
            DesActivaAcciones()
            ResetTABS()
            Me.Text = My.Application.Info.ProductName & " ( Modificar Registro )"
        Else
            MsgBox("El Reporte : " & Trim(id) & " no ha sido localizado, refresca datos, intenta de nuevo", MsgBoxStyle.Critical, "Atencion")
        End If
    End Sub

    Private Sub cmdConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConsultar.Click

        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        TxtIdrepcont.Enabled = False
        TxtFum.Enabled = False
        TxtUsuario.Enabled = False
        TxtRepCont.Enabled = False

        ' Mode 4 makes ResetTABS show the capture tab, and makes CmdAceptar skip both its name
        ' check and its database calls.
        AccionRepEdoFin = 4
        id = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("Colid_repcontable").Value.ToString

        If TraerDatos(id) Then
            DesActivaControles()
            ActivaOpciones()
            DesActivaAcciones()
            ResetTABS()
            Me.Text = My.Application.Info.ProductName & " ( Consultando Reporte )"
        Else
            MsgBox("El " & titulo & " : " & Trim(id) & " no se localizo, refresca datos, intenta de nuevo", MsgBoxStyle.Critical, "Atencion")
        End If

    End Sub

    Private Sub cmdEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEliminar.Click
        Dim resultado As Double
        Dim Datos(1) As String
        Dim getString(4) As String

        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        If MsgBox("Deseas eliminar el " & titulo, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Eliminar " & titulo) = MsgBoxResult.Yes Then
            Cursor = Cursors.WaitCursor
            Cursor = Cursors.Default
            AccionRepEdoFin = 4
            Datos(0) = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("Colid_repcontable").Value.ToString()

            ' The stored-procedure wrapper returns a string array; only its first element is read,
            ' as the result code.
            getString = SP_EliminaRepCtb(Datos)

            ' Val turns that first string into a number: 0 means the delete succeeded, and any
            ' other value shows the failure message.
            resultado = Val(getString(0))
            If resultado = 0 Then
                MsgBox("El " & titulo & " se ah eliminado correctamente", MsgBoxStyle.Information, "Eliminar " & titulo)
                Me.Cursor = Cursors.Default
            Else
                MsgBox("El " & titulo & " no ah podido eliminar, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Eliminar " & titulo)
            End If

        End If

    End Sub

    Private Function EstableceSql() As String
        Dim sSql As String

        ' The two correlated subqueries count, for the current company, the concepts and the
        ' account details linked to each report; these fill the two centered count columns. The
        ' left join keeps reports whose user is not in Gob_Usuarios, and Coalesce shows an empty
        ' user for them.
        sSql = " "
        sSql = sSql & " SELECT R.Id_ReporteContable, R.ReporteContable, Coalesce(U.USUARIO,'')USUARIO, R.fum, "
        sSql = sSql & " (Select count (*) from [eeff].[ReporteConceptosCtb] D where D.Id_Empresa= @Id_Empresa and D.Id_ReporteContable= R.Id_ReporteContable )numConceptos,"
        sSql = sSql & " (Select count (*) from [eeff].[ReportesCtasCtb] D where D.Id_Empresa= @Id_Empresa and D.Id_ReporteCtb= R.Id_ReporteContable )numDetCtas"
        sSql = sSql & " From eeff.ReportesCtb R "
        sSql = sSql & " Left Join Gob_Usuarios U ON U.usuario = R.Id_Usuario "
        sSql = sSql & " WHERE R.Id_ReporteContable <> '' and R.estatus=1 "

        ' The @Filtro clause is added under the same condition that RellenaGrid uses to add the
        ' parameter; if one test changes without the other, the command fails with a missing or
        ' unused parameter.
        If TxtFiltro.Text <> "" Then
            sSql = sSql & " and ReporteContable like '%' + @Filtro + '%' "
        End If

        sSql = sSql & " order by Id_ReporteContable "


        EstableceSql = sSql

    End Function

    Private Sub RellenaGrid()
        Dim sSql = EstableceSql()
        Dim cmd As New SqlClient.SqlCommand(sSql, Glb_cnnServer)
        ' A missing company id is sent as an empty string, so the subqueries count zero rows
        ' instead of failing on a null parameter.
        cmd.Parameters.AddWithValue("@Id_Empresa", If(Glb_Id_Empresa, ""))
        If TxtFiltro.Text <> "" Then
            cmd.Parameters.AddWithValue("@Filtro", TxtFiltro.Text.Trim)
        End If
        ' The reader is opened before the Try, so a failure here leaves nothing to close; from
        ' here on, Finally closes the reader even if filling the grid throws.
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader()
        Dim cuenta As Integer

        Try

        Cursor = Cursors.WaitCursor
        Grid.Rows.Clear()

        If dr.HasRows Then
            While dr.Read()
                ' The values are added by position, so their order must match the grid's column
                ' order: id, name, concept count, detail count, date, user.
                Grid.Rows.Add(Trim(dr("Id_ReporteContable")), Trim(dr("ReporteContable")), Trim(dr("numConceptos")), Trim(dr("numDetCtas")), Trim(dr("Fum")), Trim(dr("USUARIO")))
                cuenta += 1
            End While
        End If

        ' The title reports how many rows were loaded; for example, three matching reports give "(
        ' 3 Registros Encontrados)".
        Me.Text = My.Application.Info.ProductName & " ( " & cuenta & " Registros Encontrados)"

        Cursor = Cursors.Default

        Finally
        dr.Close()
        dr = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads one report into the capture boxes and returns True when the key matches at least one
    ''' row, False when none match or when any error occurs.
    ''' </summary>
    Function TraerDatos(ByVal id As String) As Boolean
        On Error GoTo L0
        Dim sSql As String
        Dim cmd As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader

        sSql = " SELECT R.Id_ReporteContable, R.ReporteContable, R.id_usuario, R.fum "
        sSql = sSql & " FROM eeff.ReportesCtb R "
        sSql = sSql & " where R.Id_ReporteContable = @Id_ReporteContable"

        cmd = New SqlClient.SqlCommand(sSql, Glb_cnnServer)
        cmd.Parameters.AddWithValue("@Id_ReporteContable", If(id, ""))
        dr = cmd.ExecuteReader
        ' If several rows matched, the loop below would leave the last one's values in the boxes;
        ' only the presence of rows decides the result.
        TraerDatos = False ' Retorno negativo hasta no evidenciar lo contrario

        If dr.HasRows Then 'Si hay registros del "SELECT" entonces:

            Do While dr.Read  ' comando "Dr.Read" mueve a lee el siguiente RENGLON del resultado del SQL (si se hace solo UNA VEZ, se lee unicamente UN RENGLON )

                'Dr.Item("nombre del campo") = Donde se almacena el VALOR del campo del resultado, usando el NOMBRE DEL CAMPO.
                '                              Si no se recuerda, usa el NUMERO DE CAMPO ( de izquierda a derecha), iniciando el conteo en "0".
                TxtIdrepcont.Text = Trim(dr("Id_ReporteContable"))
                TxtRepCont.Text = Trim(dr("ReporteContable"))
                TxtUsuario.Text = Trim(dr("id_usuario"))
                TxtFum.Text = Trim(dr("Fum"))


            Loop

            TraerDatos = True ' si hubiese datos, se envia un positivo

        End If ' Aqui cierra la condicion de : Si hay registros del DR, entonces... hacer el proceso

        dr.Close()
        dr = Nothing
        Exit Function ' Esto sirve para que NO pase a ejecutar lo del "L0:" forzadamente, solo cuando ocurre un error (vea en la parte de abajo)
L0: ' Etiqueta usada para saber en que parte del codigo es donde marca el error, y como ayuda al programador para corregir.
        ' dr is still Nothing when the error happens before ExecuteReader returns, hence the check
        ' before closing.
        If dr IsNot Nothing Then dr.Close()
        dr = Nothing
        TraerDatos = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( TraerDatosReporte )")

    End Function

    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        Dim resultado As Double
        Dim Datos(3) As String
        Dim getString(4) As String


        ' Only insert and modify need a name; in consult mode Aceptar just returns the form to
        ' idle.
        If TxtRepCont.Text = "" AndAlso (AccionRepEdoFin = 1 OrElse AccionRepEdoFin = 2) Then
            MsgBox("Por favor agregue el nombre del Reporte", MsgBoxStyle.Information, "Agregar " & titulo)
            Exit Sub
        End If

        Select Case AccionRepEdoFin

            Case 1
                ' The result code works as in the delete path: Val of the first returned string,
                ' where 0 means success.
                getString = SP_InsertaRepCtb(TxtRepCont.Text)
                resultado = Val(getString(0))

                If resultado = 0 Then
                    MsgBox("El " & titulo & " se ah dado de alta correctamente", MsgBoxStyle.Information, "Agregar " & titulo)
                    Me.Cursor = Cursors.Default
                    AccionRepEdoFin = 0
                    Reset()
                    ActivaAcciones()
                    DesActivaOpciones()
                Else
                    MsgBox("El " & titulo & " no ah podido agregarse, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Agregar " & titulo)
                    Exit Sub
                End If

            Case 2
                ' The update needs both the key from the read-only id box and the edited name,
                ' trimmed.
                Datos(0) = TxtIdrepcont.Text.Trim()
                Datos(1) = TxtRepCont.Text.Trim()


                Dim getString3(4) As String
                getString = SP_ModificaRepCtb(Datos)
                resultado = Val(getString(0))
                If resultado = 0 Then
                    MsgBox("El " & titulo & " se ah modidicado correctamente", MsgBoxStyle.Information, "Modificar " & titulo)
                    Me.Cursor = Cursors.Default
                    AccionRepEdoFin = 0
                    Reset()
                    ActivaAcciones()
                    DesActivaOpciones()
                Else
                    MsgBox("El " & titulo & " no ah podido modificarse, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Modificar " & titulo)
                    Exit Sub
                End If

        End Select

        ' Every path that reaches this point ends in idle mode with the consult tab showing,
        ' because ResetTABS sees mode 0.
        AccionRepEdoFin = 0
        Reset()
        ActivaAcciones()
        DesActivaOpciones()
        Reset()
        ActivaAcciones()
        DesActivaOpciones()
        DesActivaControles()
        ResetTABS()
    End Sub

    Private Sub CmdCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancela.Click
        ' Mode 0 must be set before ResetTABS so that it removes the concepts tab and returns to
        ' the consult tab.
        AccionRepEdoFin = 0
        ActivaAcciones()
        ActivaAcciones()
        DesActivaOpciones()
        DesActivaControles()
        Reset()
        ResetTABS()
        Me.Text = My.Application.Info.ProductName
    End Sub

    Private Sub CmdCancela_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCancela.MouseEnter
        ' While the pointer is over Cancel or Exit, BtnCancelar stays True so that LostFocus
        ' checks can return early when the user is leaving the form.
        BtnCancelar = True
    End Sub

    Private Sub CmdCancela_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCancela.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdCancela_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCancela.MouseLeave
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

    Private Sub CmbTipo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TxtId_Usuario_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Skips any checks when focus is leaving toward Cancel or Exit, as flagged by the mouse
        ' handlers above.
        If BtnCancelar = True Then
            Exit Sub
        End If

        If AccionRepEdoFin = 1 Then

        End If

    End Sub

    Private Sub BtnExporta_a_Excel_Click(sender As System.Object, e As System.EventArgs)

        ' The wait cursor is shown only while Exporta_a_Excel processes the grid, and only after
        ' the user confirms.
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exportar a Excel") = MsgBoxResult.Yes Then
            Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Cursor = Cursors.Default
        End If

    End Sub

    Private Sub Grid_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellContentClick

        ' Only clicks on the concept-count column open the concepts editor; the row comes from the
        ' grid's current cell, not from the clicked cell's index.
        If Grid.Columns(e.ColumnIndex).Name.Trim() = "ColNumConceptos" Then
            AccionRepEdoFin = 5
            DesActivaAcciones()
            ActivaOpciones()

            Dim tbp1 As New TabPage()
            ' Reuses the concepts tab if it is already open, so a second click replaces its
            ' contents instead of adding another tab.
            If SSTab.TabPages("TabConceptos") IsNot Nothing Then
                tbp1 = SSTab.TabPages("TabConceptos")
            Else
                tbp1.Name = "TabConceptos"
                tbp1.Text = "Conceptos de Reporte"
                SSTab.TabPages.Add(tbp1)
            End If
            ' Disposing a control also removes it from its parent's collection, so index 0 moves
            ' to the next control each time and the loop ends when the page is empty.
            Do While tbp1.Controls.Count > 0
                tbp1.Controls(0).Dispose()
            Loop
            tbp1.Controls.Clear()

            Dim x As New FrmAbcEdosFinConceptos()
            x.TxtReporteID.Text = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("Colid_repcontable").Value.ToString
            x.txtNomReporte.Text = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("Colrepcontable").Value.ToString
            ' A form must stop being top-level before it can be placed inside another control such
            ' as a TabPage.
            x.TopLevel = False
            ' Aplicar propiedades
            x.Dock = DockStyle.Fill
            x.StartPosition = FormStartPosition.CenterParent
            x.Show()
            ' Añadirlo dentro del TabPage
            tbp1.Controls.Add(x)
            SSTab.SelectedTab = tbp1


        End If

        ' This check runs after the click has been handled and only warns when the grid is empty.
        If Grid.RowCount <= 0 Then
            MsgBox("Por favor selecccione una celda valida.", MsgBoxStyle.Information, "Columna invalida")
        End If


    End Sub
    Sub ResetTABS()
        ' Modes 1 to 4 show the capture tab; any other mode, including 0 and the concepts mode 5,
        ' disposes and removes the concepts tab and returns to the consult list.
        If AccionRepEdoFin = 1 Or AccionRepEdoFin = 2 Or AccionRepEdoFin = 3 Or AccionRepEdoFin = 4 Then
            iSelectTab = 1
            SSTab.SelectTab(TabCaptura)
        Else
            iSelectTab = 1
            If (SSTab.TabPages("TabConceptos") IsNot Nothing) Then
                Do While SSTab.TabPages("TabConceptos").Controls.Count > 0
                    SSTab.TabPages("TabConceptos").Controls(0).Dispose()
                Loop
                SSTab.TabPages("TabConceptos").Controls.Clear()
                SSTab.TabPages.Remove(SSTab.TabPages("TabConceptos"))
            End If
            SSTab.SelectTab(TabConsulta)
        End If
    End Sub

    Private Sub SSTab_Selecting(sender As Object, e As System.Windows.Forms.TabControlCancelEventArgs) Handles SSTab.Selecting
        ' The concepts tab can always be selected, so the user can switch back to it without the
        ' one-shot permission.
        If e.TabPage.Name = "TabConceptos" Then
            e.Cancel = False
            Exit Sub
        End If

        'Permitir activar cambios al resto de los TAB
        If iSelectTab = 1 Then
            e.Cancel = False
            iSelectTab = 0
        Else
            e.Cancel = True
        End If

    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles FrameConsultas.Enter

    End Sub

    Private Sub FrmAbcEdosFinancieros_Closed(sender As Object, e As EventArgs) Handles Me.Closed

    End Sub
End Class
