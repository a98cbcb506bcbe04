''' <summary>
''' Maintains the AfContable rows of the current company (Glb_Id_Empresa) through the shared
''' connection Glb_cnnServer: it lists them, adds them, changes them, shows them and deletes them.
''' The Consulta tab shows a filtered grid built by EstableceSql and RellenaGrid. The Nuevo,
''' Modificar, Consultar and Eliminar buttons set AccionAfeContables to 1 to 4, load the selected
''' row into the Captura tab with TraerDatosAfContable, and swap the action buttons for Aceptar and
''' Cancelar. CmdAceptar_Click then dispatches on that code to InsertaAfeContable,
''' ModificaAfeContable or EliminaAfeContable. Account entry is validated in Txt_Cuenta_LostFocus,
''' which is skipped while the pointer is over Cancelar or Salir.
''' </summary>
Public Class frmAbcAfeContable

    Dim Accion As Integer
    ''' <summary>
    ''' Key of the grid row chosen in the Modificar, Consultar or Eliminar handlers, read from the
    ''' current cell's row and passed to TraerDatosAfContable.
    ''' </summary>
    Dim Empresa As String
    Dim AfeContable, Tipo As String


    ''' <summary>
    ''' Centers the order, date and user columns and sets a fixed font for every cell; any failure
    ''' only shows a message, so the grid still loads unformatted.
    ''' </summary>
    Private Sub FormateaGrid()

        On Error GoTo L0


        Grid.Columns("ColOrden").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColId_Usuario").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 8.25, FontStyle.Regular)

        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( FormateaGrid )")
    End Sub

    ''' <summary>
    ''' Enables the editable capture fields; the account name and affectable fields are left out,
    ''' since they are filled from the account lookup and not typed.
    ''' </summary>
    Private Sub ActivaControles()

        Cbo_AfContable.Enabled = True
        Txt_Tipo.Enabled = True
        Txt_Orden.Enabled = True
        Txt_Descripcion.Enabled = True
        Txt_Clave.Enabled = True
        Txt_Cuenta.Enabled = True
        Cbo_DebeHaber.Enabled = True
        Txt_Clave4.Enabled = True
        Txt_Clave5.Enabled = True

    End Sub
    Private Sub DesActivaControles()
        Cbo_AfContable.Enabled = False
        Txt_Tipo.Enabled = False
        Txt_Orden.Enabled = False
        Txt_Descripcion.Enabled = False
        Txt_Clave.Enabled = False
        Txt_Cuenta.Enabled = False
        Cbo_DebeHaber.Enabled = False
        Txt_Clave4.Enabled = False
        Txt_Clave5.Enabled = False
    End Sub
    ''' <summary>
    ''' The browse buttons (this group) and the Aceptar/Cancelar pair (ActivaOpciones) are switched
    ''' in opposite directions by the handlers, so only one group is usable at a time.
    ''' </summary>
    Private Sub ActivaAcciones()
        cmdNuevo.Enabled = True
        CmdModificar.Enabled = True
        CmdConsultar.Enabled = True
        CmdEliminar.Enabled = True
    End Sub

    Private Sub ActivaOpciones()

        CmdAceptar.Enabled = True
        CmdCancela.Enabled = True

    End Sub
    Private Sub DesActivaAcciones()

        cmdNuevo.Enabled = False
        CmdModificar.Enabled = False
        CmdConsultar.Enabled = False
        CmdEliminar.Enabled = False
    End Sub

    Private Sub DesActivaOpciones()

        CmdAceptar.Enabled = False
        CmdCancela.Enabled = False

    End Sub
    ''' <summary>
    ''' Clears every capture field, including the read-only account name and affectable boxes, so
    ''' nothing from a previous row carries over into a new record.
    ''' </summary>
    Private Sub Reset()

        Cbo_AfContable.Text = ""
        Txt_Tipo.Text = ""
        Txt_Orden.Text = ""
        Txt_Descripcion.Text = ""
        Txt_Clave.Text = ""
        Txt_Cuenta.Text = ""
        Txt_NombreCuenta.Text = ""
        TxtAfectable.Text = ""
        Cbo_DebeHaber.Text = ""
        Txt_Clave4.Text = ""
        Txt_Clave5.Text = ""

    End Sub
    ''' <summary>
    ''' Builds the grid query from the filter controls; each optional filter adds its own condition,
    ''' and the values always travel as parameters, not inside the text.
    ''' </summary>
    Private Function EstableceSql() As String

        Dim Sql As String = ""

        Sql = Sql & " Select id_empresa,    "
        Sql = Sql & " afContable,   "
        ' Coalesce turns nulls into empty strings so the Trim calls in RellenaGrid never receive
        ' DBNull for these columns.
        Sql = Sql & " Coalesce(Tipo,'') as Tipo,         "
        Sql = Sql & " Coalesce(Orden,'') as Orden,        "
        Sql = Sql & " Coalesce(Descripcion,'') as Descripcion,  "
        Sql = Sql & " coalesce(Sumarizar,'') as Sumarizar,    "
        Sql = Sql & " coalesce(Clave,'') as Clave,        "
        Sql = Sql & " coalesce(Cuenta,'') as Cuenta,       "
        Sql = Sql & " coalesce(DebeoHaber,'') as DebeoHaber,   "
        Sql = Sql & " coalesce(Clave4,'') as Clave4,       "
        Sql = Sql & " coalesce(Clave5,'') as Clave5,       "
        Sql = Sql & " Fum,          "
        Sql = Sql & " Id_Usuario    "
        Sql = Sql & " From AfContable   "
        Sql = Sql & " Where id_Empresa = @Empresa"

        If Trim(CboAfectacionContableConsulta.Text) <> "" And Trim(CboAfectacionContableConsulta.Text) <> "TODOS" And Trim(CboAfectacionContableConsulta.Text) <> "TODAS" Then
            Sql = Sql & " And AfContable = @AfContable"
        End If

        If Trim(txtFiltroTipo.Text) <> "" Then
            ' Contains-match: a filter of "VEN" matches any Tipo with "VEN" anywhere in it.
            Sql = Sql & " And Tipo like ('%' + @FiltroTipo + '%')"
        End If

        If Trim(txtFiltroCuenta.Text) <> "" Then
            Sql = Sql & " And Cuenta like ('%' + @FiltroCuenta + '%')"
        End If


        ' Sorting by affectation, type and order keeps each affectation's rows together in their
        ' configured sequence.
        Sql = Sql & " Order By Id_empresa, AfContable, Tipo, Orden    "

        Return Sql
    End Function
    ''' <summary>
    ''' Reloads the grid from the query in EstableceSql, colours rows, updates the progress bar and
    ''' puts the match count in the title; a trailing yellow empty row is always appended after the
    ''' data.
    ''' </summary>
    Private Sub RellenaGrid()

        On Error GoTo L0
        Dim Contador As Integer = 0
        Dim Sql As String = ""

        Sql = EstableceSql()

        Me.Cursor = Cursors.WaitCursor
        ' The grid is cleared before reading, so a failed query leaves it empty rather than stale.
        Grid.Rows.Clear()

        Contador = 0

        Barra.Value = 0

        Dim Cmd As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        ' All four parameters are bound on every run, whichever filters EstableceSql actually put
        ' into the text.
        Cmd.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))
        Cmd.Parameters.AddWithValue("@AfContable", Trim(CboAfectacionContableConsulta.Text))
        Cmd.Parameters.AddWithValue("@FiltroTipo", Trim(txtFiltroTipo.Text))
        Cmd.Parameters.AddWithValue("@FiltroCuenta", Trim(txtFiltroCuenta.Text))
        Dim Dr As SqlClient.SqlDataReader

        Dr = Cmd.ExecuteReader

        If Dr.HasRows Then

            Do While Dr.Read

                ' Values are added in the grid's column order, which differs from the query's
                ' column order (Descripcion and Cuenta come before Orden).
                Grid.Rows.Add(Trim(Dr!Id_empresa), Trim(Dr!Afcontable), Trim(Dr!Tipo), Trim(Dr!Descripcion), Trim(Dr!Cuenta), _
                Trim(Dr!Debeohaber), Trim(Dr!Orden), Trim(Dr!Clave), Format(Dr!fum, "dd/MM/yyyy HH:mm:ss"), Trim(Dr!Id_Usuario))

                ' Rows with no account are shown in pink, except grouping rows of type "AGRUPAR",
                ' which are expected to have no account.
                If Trim(Dr!Cuenta) = "" And Trim(Dr!Tipo) <> "AGRUPAR" Then

                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightPink

                End If

                Contador = Contador + 1
                ' Maximum is kept one above the count so Value never exceeds it: after 3 rows
                ' Maximum is 4 and Value is 3.
                Barra.Maximum = Contador + 1
                Barra.Value = Contador


            Loop

        End If

        ' Filling the bar to its maximum marks the load as finished, also when no rows were read.
        Barra.Value = Barra.Maximum

        Me.Text = " ( " & Contador & " ) Afectaciones Contables Encontradas  "

        Me.Cursor = Cursors.Default
        ' The yellow blank row marks the end of the list; the row-count checks in the Consultar
        ' handler allow for it.
        Grid.Rows.Add("", "", "", "", "", "", "", "", "")
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow

        Dr.Close()
        Dr = Nothing
        Exit Sub

' On error the cursor is restored and the reader closed, so a later query on the same connection
' is not blocked by an open reader.
L0:

        Me.Cursor = Cursors.Default
        If Not Dr Is Nothing Then Dr.Close()

        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( RellenaGrid )")

    End Sub
    ''' <summary>
    ''' Loads one row, keyed by affectation and type within Glb_Id_Empresa, into the capture fields;
    ''' it returns True also when no row matches, in which case the fields keep whatever they held.
    ''' </summary>
    Public Function TraerDatosAfContable(ByVal id_Empresa As String, ByVal AfContable As String, ByVal Tipo As String) As Boolean

        On Error GoTo L0

        Dim Sql As String = ""

        Sql = Sql & " Select id_empresa,    "
        Sql = Sql & " afContable,   "
        Sql = Sql & " Tipo,         "
        Sql = Sql & " Orden,        "
        Sql = Sql & " Descripcion,  "
        Sql = Sql & " Sumarizar,    "
        Sql = Sql & " Clave,        "
        Sql = Sql & " Cuenta,       "
        Sql = Sql & " DebeoHaber,   "
        Sql = Sql & " Clave4,       "
        Sql = Sql & " Clave5        "
        Sql = Sql & " From AfContable  "
        Sql = Sql & " Where id_empresa = @Empresa "
        Sql = Sql & " And Afcontable   = @AfContable "
        Sql = Sql & " And Tipo         = @Tipo       "

        Dim Cmd As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))
        Cmd.Parameters.AddWithValue("@AfContable", Trim(AfContable))
        Cmd.Parameters.AddWithValue("@Tipo", Trim(Tipo))
        Dim Dr As SqlClient.SqlDataReader
        Dr = Cmd.ExecuteReader

        If Dr.HasRows Then

            Dr.Read()

            Cbo_AfContable.Text = Dr!AfContable
            Txt_Tipo.Text = Dr!Tipo
            ' Val then CStr normalises the order text: "007" becomes "7" and a non-numeric value
            ' becomes "0".
            Txt_Orden.Text = CStr(Val(Dr!Orden))
            Txt_Descripcion.Text = Trim(Dr!Descripcion)
            Txt_Clave.Text = Trim(Dr!Clave)
            Txt_Cuenta.Text = Trim(Dr!Cuenta)

            ' Accounts containing "@" and empty accounts skip the account lookup; otherwise the
            ' name and affectable flag are read from NomCuenta and Afe after DatosCuentaCtb runs.
            If InStr(Trim(Txt_Cuenta.Text), "@", CompareMethod.Text) <= 0 And Trim(Txt_Cuenta.Text) <> "" Then
                Call DatosCuentaCtb(Trim(Dr!Id_Empresa), Trim(Dr!Cuenta))
                Txt_NombreCuenta.Text = NomCuenta
                TxtAfectable.Text = Afe
                Afe = Afe
                Baja = Baja
            End If

            Cbo_DebeHaber.Text = Trim(Dr!DebeoHaber)
            Txt_Clave4.Text = Trim(Dr!Clave4)
            Txt_Clave5.Text = Trim(Dr!Clave5)

        End If

        Dr.Close()
        Dr = Nothing
        Return True
' The error path closes the reader if it was opened and returns False, so callers show their "not
' found" message.
L0:
        If Not Dr Is Nothing Then Dr.Close()
        Dr = Nothing
        TraerDatosAfContable = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( TraerDatosAfContable )")
    End Function
    ''' <summary>
    ''' Inserts a new row from the capture fields, stamped with the current user and the time;
    ''' returns False after showing the error if the command fails.
    ''' </summary>
    Private Function InsertaAfeContable() As Boolean

        On Error GoTo L0
        Dim Sql As String = ""


        Sql = Sql & " Insert Into   "
        Sql = Sql & " AfContable    "
        Sql = Sql & " (id_empresa,  "
        Sql = Sql & " afContable,   "
        Sql = Sql & " Tipo,         "
        Sql = Sql & " Orden,        "
        Sql = Sql & " Descripcion,  "
        Sql = Sql & " Sumarizar,    "
        Sql = Sql & " Clave,        "
        Sql = Sql & " Cuenta,       "
        Sql = Sql & " DebeoHaber,   "
        Sql = Sql & " Clave4,       "
        Sql = Sql & " Clave5,       "
        Sql = Sql & " Fum,          "
        Sql = Sql & " id_Usuario)   "
        Sql = Sql & " Values    (   "
        Sql = Sql & "@Empresa,   "
        Sql = Sql & "@AfContable,   "
        Sql = Sql & "@Tipo,         "
        Sql = Sql & "@Orden,         "
        Sql = Sql & "@Descripcion,  "
        ' Sumarizar is always stored as a single space, since the form has no field for it.
        Sql = Sql & "' ',"
        Sql = Sql & "@Clave,        "
        Sql = Sql & "@Cuenta,       "
        Sql = Sql & "@DebeoHaber,    "
        Sql = Sql & "@Clave4,       "
        Sql = Sql & "@Clave5,       "
        Sql = Sql & "@Fum, "
        Sql = Sql & "@Usuario)            "


        Dim Cmd As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))
        Cmd.Parameters.AddWithValue("@AfContable", Trim(Cbo_AfContable.Text))
        Cmd.Parameters.AddWithValue("@Tipo", Trim(Txt_Tipo.Text))
        ' Order is normalised the same way as when loading: "12abc" is stored as "12".
        Cmd.Parameters.AddWithValue("@Orden", CStr(Val(Txt_Orden.Text)))
        Cmd.Parameters.AddWithValue("@Descripcion", Trim(Txt_Descripcion.Text))
        Cmd.Parameters.AddWithValue("@Clave", Trim(Txt_Clave.Text))
        Cmd.Parameters.AddWithValue("@Cuenta", Trim(Txt_Cuenta.Text))
        Cmd.Parameters.AddWithValue("@DebeoHaber", Trim(Cbo_DebeHaber.Text))
        Cmd.Parameters.AddWithValue("@Clave4", Trim(Txt_Clave4.Text))
        Cmd.Parameters.AddWithValue("@Clave5", Trim(Txt_Clave5.Text))
        ' The timestamp is sent as a text formatted as yyyy/MM/dd HH:mm:ss.
        Cmd.Parameters.AddWithValue("@Fum", Format(Now, "yyyy/MM/dd HH:mm:ss"))
        Cmd.Parameters.AddWithValue("@Usuario", Trim(Glb_Usuario))
        Cmd.ExecuteNonQuery()

        Return True
L0:
        InsertaAfeContable = False
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( InsertaAfeContable )")
    End Function
    ''' <summary>
    ''' Updates every non-key column of the row identified by company, affectation and type; the key
    ''' columns themselves are never changed.
    ''' </summary>
    Private Function ModificaAfeContable(ByVal AfeContable As String, ByVal Tipo As String) As Boolean

        On Error GoTo L0
        Dim Sql As String = ""


        Sql = Sql & " Update AfContable     "
        Sql = Sql & " Set orden   = @Orden,      "
        Sql = Sql & " Descripcion = @Descripcion,   "
        Sql = Sql & " Sumarizar   = ' ',"
        Sql = Sql & " Clave       = @Clave,     "
        Sql = Sql & " Cuenta      = @Cuenta,    "
        Sql = Sql & " DebeoHaber  = @DebeoHaber, "
        Sql = Sql & " Clave4      = @Clave4,    "
        Sql = Sql & " Clave5      = @Clave5,    "
        Sql = Sql & " Fum         = @Fum,"
        Sql = Sql & " id_Usuario  = @Usuario"

        Sql = Sql & " Where id_empresa = @Empresa     "
        ' The caller passes the key from the capture fields, which Modificar disables, so the key
        ' is the one that was loaded and the update targets that row.
        Sql = Sql & " And AfContable = @AfContable      "
        Sql = Sql & " And Tipo       = @Tipo             "

        Dim Cmd As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Orden", CStr(Val(Txt_Orden.Text)))
        Cmd.Parameters.AddWithValue("@Descripcion", Trim(Txt_Descripcion.Text))
        Cmd.Parameters.AddWithValue("@Clave", Trim(Txt_Clave.Text))
        Cmd.Parameters.AddWithValue("@Cuenta", Trim(Txt_Cuenta.Text))
        Cmd.Parameters.AddWithValue("@DebeoHaber", Trim(Cbo_DebeHaber.Text))
        Cmd.Parameters.AddWithValue("@Clave4", Trim(Txt_Clave4.Text))
        Cmd.Parameters.AddWithValue("@Clave5", Trim(Txt_Clave5.Text))
        Cmd.Parameters.AddWithValue("@Fum", Format(Now, "yyyy/MM/dd HH:mm:ss"))
        Cmd.Parameters.AddWithValue("@Usuario", Trim(Glb_Usuario))
        Cmd.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))
        Cmd.Parameters.AddWithValue("@AfContable", Trim(AfeContable))
        Cmd.Parameters.AddWithValue("@Tipo", Trim(Tipo))
        Cmd.ExecuteNonQuery()
        Return True
L0:
        ModificaAfeContable = False
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( ModificaAfeContable )")
    End Function
    ''' <summary>
    ''' Deletes the single row matching company, affectation and type; a key with no match runs
    ''' without error and still returns True.
    ''' </summary>
    Private Function EliminaAfeContable(ByVal AfeContable As String, ByVal Tipo As String) As Boolean

        On Error GoTo L0
        Dim Sql As String = ""


        Sql = Sql & " Delete AfContable "
        Sql = Sql & " Where id_empresa  = @Empresa    "
        Sql = Sql & " And afcontable    = @AfContable   "
        Sql = Sql & " And tipo          = @Tipo          "


        Dim Cmd As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))
        Cmd.Parameters.AddWithValue("@AfContable", Trim(AfeContable))
        Cmd.Parameters.AddWithValue("@Tipo", Trim(Tipo))
        Cmd.ExecuteNonQuery()
        Return True
L0:
        EliminaAfeContable = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( EliminaAfeContable )")
    End Function

    ''' <summary>
    ''' Loads both affectation combos for the current company, preselects the first filter entry,
    ''' and restricts the action buttons through EvaluarAcciones only for an "INCLUYENTE" profile,
    ''' compared case-insensitively.
    ''' </summary>
    Private Sub frmAbcAfeContable_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call btnMostrar(CmdRefrescar)
        Call FormateaGrid()
        pubRellenarCboAfContable(CboAfectacionContableConsulta, Glb_Id_Empresa, True)
        pubRellenarCboAfContable(Cbo_AfContable, Glb_Id_Empresa, True)

        If CboAfectacionContableConsulta.Items.Count >= 1 Then
            CboAfectacionContableConsulta.SelectedIndex = 0
        End If

        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then
            Call EvaluarAcciones(Name, cmdNuevo, CmdModificar, CmdConsultar, CmdEliminar)
        End If


    End Sub

    ''' <summary>
    ''' Mode 1 (new): clears and enables all fields, including the key fields, and moves to the
    ''' capture tab.
    ''' </summary>
    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click

        AccionAfeContables = 1
        Call Reset()
        Call DesActivaAcciones()
        Call ActivaOpciones()
        Call ActivaControles()
        SSTab.SelectedTab = TabCaptura

        Me.Text = " ( Nueva Afectacion Contable Contable )"


    End Sub

    ''' <summary>
    ''' Mode 2 (modify): loads the current row and enables every field except the key (affectation
    ''' and type), so the update in ModificaAfeContable still finds the original row.
    ''' </summary>
    Private Sub CmdModificar_Click(sender As Object, e As EventArgs) Handles CmdModificar.Click

        If Grid.Rows.Count < 1 Then

            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub

        End If

        AccionAfeContables = 2

        ' The key is read from the row of the current cell; selecting the yellow end row yields
        ' empty keys.
        Empresa = Grid.Rows(Grid.CurrentCell.RowIndex).Cells.Item("ColEmpresa").Value.ToString
        AfeContable = Grid.Rows(Grid.CurrentCell.RowIndex).Cells.Item("ColAfeContable").Value.ToString
        Tipo = Grid.Rows(Grid.CurrentCell.RowIndex).Cells.Item("ColTipo").Value.ToString

        If TraerDatosAfContable(Empresa, AfeContable, Tipo) = True Then

            Call ActivaControles()
            Txt_Tipo.Enabled = False
            Cbo_AfContable.Enabled = False
            Call ActivaOpciones()
            Call DesActivaAcciones()
            SSTab.SelectedTab = TabCaptura
            Me.Text = " ( Modificar Serie de Polizas )"
        Else
            MsgBox("La Serie Seleccionada No Se Localizo, Refresca Datos e Intenta de Nuevo", MsgBoxStyle.Critical, "Serie no Localizada")
        End If

    End Sub

    Private Sub CmdConsultar_Click(sender As Object, e As EventArgs) Handles CmdConsultar.Click

        ' At most one row means only the trailing blank row from RellenaGrid is present, so there
        ' is no data to view.
        If Grid.Rows.Count <= 1 Then

            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub

        End If

        ' Mode 3 (view): fields are loaded but left disabled; Aceptar just returns to the list.
        AccionAfeContables = 3

        AfeContable = Grid.Rows(Grid.CurrentCell.RowIndex).Cells.Item("ColAfeContable").Value.ToString
        Tipo = Grid.Rows(Grid.CurrentCell.RowIndex).Cells.Item("ColTipo").Value.ToString

        If TraerDatosAfContable(Empresa, AfeContable, Tipo) = True Then

            Call DesActivaControles()
            Call ActivaOpciones()
            Call DesActivaAcciones()
            SSTab.SelectedTab = TabCaptura
            Me.Text = " ( Consultando Afectacion Contable )"
        Else
            MsgBox("La Serie Contable Seleccionada No Se Localizo, Refresca Los Datos e Intenta de Nuevo", MsgBoxStyle.Critical, "Serie no Localizada")
        End If


    End Sub

    Private Sub CmdEliminar_Click(sender As Object, e As EventArgs) Handles CmdEliminar.Click

        If Grid.Rows.Count < 1 Then

            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub

        End If

        ' Mode 4 (delete): the row is shown read-only so the user can check it before confirming
        ' in Aceptar.
        AccionAfeContables = 4

        AfeContable = Grid.Rows(Grid.CurrentCell.RowIndex).Cells.Item("ColAfeContable").Value.ToString
        Tipo = Grid.Rows(Grid.CurrentCell.RowIndex).Cells.Item("ColTipo").Value.ToString

        If TraerDatosAfContable(Empresa, AfeContable, Tipo) = True Then

            Call DesActivaControles()
            Call ActivaOpciones()
            Call DesActivaAcciones()
            SSTab.SelectedTab = TabCaptura
            Me.Text = " ( Eliminar Afectacion Contable )"
        Else
            MsgBox("La Afectacion Seleccionada No Se Localizo, Refresca Los Datos e Intenta de Nuevo", MsgBoxStyle.Critical, "Serie no Localizada")
        End If
    End Sub

    ''' <summary>
    ''' Validates the type, checks for duplicates on insert, then runs the operation for the current
    ''' mode; the fields are cleared and the buttons restored only when the operation succeeds, so
    ''' on failure the user stays in capture mode.
    ''' </summary>
    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click

        If Len(Trim(Txt_Tipo.Text)) <= 0 Then

            MsgBox("El tipo de afectacion Contable es Obligatorio, Verifica ", MsgBoxStyle.Critical, "Falta Serie de Polizas")

            Exit Sub
        End If

        If AccionAfeContables = 1 Then

            ' The duplicate check runs only for new rows; in modify and delete modes the key
            ' fields are locked to an existing row.
            If ExisteAfeContable(Trim(Glb_Id_Empresa), Trim(Cbo_AfContable.Text), Trim(Txt_Tipo.Text)) >= 1 Then

                MsgBox("La Afectacion : " & Trim(Txt_Tipo.Text) & " ya existe en la empresa seleccionada, Verifica", MsgBoxStyle.Critical, "Afectacion Contable Existente")
                Exit Sub

            End If

        End If

        Select Case AccionAfeContables

            Case 1
                If InsertaAfeContable() = True Then

                    MsgBox("La Afectacion Contable (" & Trim(Txt_Tipo.Text) & ") Se Registro Correctamente", MsgBoxStyle.Information, "Afectacion Contable Registrada Correctamente")
                    Call Reset()
                    SSTab.SelectedTab = TabConsulta
                    Call ActivaAcciones()
                    Call DesActivaOpciones()
                    Call RellenaGrid()
                End If
                Exit Select

            Case 2

                If MsgBox("Modificar La Afectacion Contable : " & Trim(Txt_Tipo.Text) & " ?", MsgBoxStyle.Question + vbYesNo, "Confirmar") = vbYes Then
                    If ModificaAfeContable(Trim(Cbo_AfContable.Text), Trim(Txt_Tipo.Text)) = True Then
                        Call Reset()
                        SSTab.SelectedTab = TabConsulta
                        Call ActivaAcciones()
                        Call DesActivaOpciones()
                    End If
                    ' The grid is reloaded after a confirmed modify or delete even if the
                    ' operation failed, so it shows the current state of the table.
                    Call RellenaGrid()
                End If

                Exit Select
            Case 3
                Call Reset()
                SSTab.SelectedTab = TabConsulta
                Call ActivaAcciones()
                Call DesActivaOpciones()

                Exit Select
            Case 4

                If MsgBox("Deseas Eliminar la Afectacion Contable (" & Trim(Txt_Tipo.Text) & ") ?", MsgBoxStyle.Question + vbYesNo, "Confirmar") = vbYes Then
                    If EliminaAfeContable(Trim(Cbo_AfContable.Text), Trim(Txt_Tipo.Text)) = True Then
                        Call Reset()
                        SSTab.SelectedTab = TabConsulta
                        Call ActivaAcciones()
                        Call DesActivaOpciones()
                    End If
                    Call RellenaGrid()
                End If

                Exit Select
        End Select
        ' The title is reset to the product name after every dispatched action, replacing the mode
        ' text set by the button handlers.
        Me.Text = My.Application.Info.ProductName
    End Sub
    ''' <summary>
    ''' BtnCancelar is raised while the pointer is over Cancelar or Salir so Txt_Cuenta_LostFocus
    ''' skips validation; otherwise leaving the account box to cancel would trigger error messages
    ''' and refocus the box.
    ''' </summary>
    Private Sub CmdCancela_MouseEnter(sender As Object, e As EventArgs) Handles CmdCancela.MouseEnter
        BtnCancelar = True
    End Sub
    Private Sub CmdCancela_MouseHover(sender As Object, e As EventArgs) Handles CmdCancela.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdCancela_MouseLeave(sender As Object, e As EventArgs) Handles CmdCancela.MouseLeave
        BtnCancelar = False
    End Sub

    Private Sub CmdSalir_MouseEnter(sender As Object, e As EventArgs) Handles CmdSalir.MouseEnter
        BtnCancelar = True
    End Sub
    Private Sub CmdSalir_MouseHover(sender As Object, e As EventArgs) Handles CmdSalir.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseLeave(sender As Object, e As EventArgs) Handles CmdSalir.MouseLeave
        BtnCancelar = False
    End Sub
    ''' <summary>
    ''' Abandons the current mode and returns to the list; only modes other than 3 show the "Accion
    ''' Cancelada" message, and with no mode set only the tab switch runs.
    ''' </summary>
    Private Sub CmdCancela_Click(sender As Object, e As EventArgs) Handles CmdCancela.Click

        Select Case AccionAfeContables
            Case 1, 2, 4, 5, 6, 7
                MsgBox("Accion Cancelada", MsgBoxStyle.Exclamation, "Cancelar")
                Call Reset()
                SSTab.SelectedTab = TabConsulta
                Call ActivaAcciones()
                Call DesActivaOpciones()
                Call DesActivaControles()


                Exit Select

            Case 3

                Call Reset()
                SSTab.SelectedTab = TabConsulta
                Call ActivaAcciones()
                Call DesActivaOpciones()
                Call DesActivaControles()
                Exit Select
        End Select
        SSTab.SelectedTab = TabConsulta

    End Sub

    Private Sub Cbo_Id_Empresa_LostFocus(sender As Object, e As EventArgs)
        Call pubRellenarCboAfContable(Cbo_AfContable, Trim(Glb_Id_Empresa), False)
    End Sub

    ''' <summary>
    ''' Keeps the tab control and grid filling the form below the options frame, with 40-pixel
    ''' margins; errors from the size arithmetic are ignored.
    ''' </summary>
    Private Sub frmAbcAfeContable_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged

        On Error Resume Next

        Me.SSTab.Height = Me.Height - FrameOpciones.Height - 40
        Me.Grid.Height = Me.SSTab.Height - FrameConsultas.Height - 40


    End Sub
    Private Sub CmdRefrescar_Click(sender As Object, e As EventArgs) Handles CmdRefrescar.Click

        Call RellenaGrid()

    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Close()
    End Sub
    ''' <summary>
    ''' Validates the account when leaving its box in new or modify mode: it must exist, be
    ''' affectable (Afe = "SI") and not be logically deleted (Baja = "NO"), and each failure returns
    ''' focus to the box.
    ''' </summary>
    Private Sub Txt_Cuenta_LostFocus(sender As Object, e As EventArgs) Handles Txt_Cuenta.LostFocus

        If BtnCancelar = True Then Exit Sub

        ' An empty account sends focus to the search button instead of validating.
        If Trim(Txt_Cuenta.Text) = "" Then

            BtnBuscaCuenta.Focus()
            Exit Sub
        End If

        If Trim(AccionAfeContables) = 1 Or Trim(AccionAfeContables) = 2 Then

            ' Values containing "@" are accepted without lookup, matching the same rule in
            ' TraerDatosAfContable.
            If InStr(Trim(Txt_Cuenta.Text), "@", CompareMethod.Text) >= 1 Or Trim(Txt_Cuenta.Text) = "" Then
                Exit Sub
            End If


            If Trim(Txt_Cuenta.Text) <> "" Then

                If DatosCuentaCtb(Trim(Glb_Id_Empresa), Trim(Txt_Cuenta.Text)) = True Then
                    Txt_NombreCuenta.Text = NomCuenta
                    TxtAfectable.Text = Afe
                    Afe = Afe
                    Baja = Baja
                Else
                    MsgBox("La Cuenta que ha Introducido No Existe en la Base de Datos.", MsgBoxStyle.Critical, "Cuenta '" & Trim(Txt_Cuenta.Text) & "' no existe.")

                    Txt_Cuenta.Focus()
                    Exit Sub
                End If
                If Trim(Afe) <> "SI" Then

                    MsgBox("La cuenta digitada, no es un nivel afectable. ", MsgBoxStyle.Critical, "Cuenta no Afectable.")

                    Txt_Cuenta.Focus()
                    Exit Sub
                Else

                    If Trim(Baja) <> "NO" Then
                        MsgBox("La cuenta digitada se encuentra dada de baja (logica). " & Trim(Txt_Cuenta.Text), MsgBoxStyle.Critical, "Cuenta Dada de Baja")
                        Txt_Cuenta.Focus()
                        Exit Sub

                    End If
                End If
            Else

                BtnBuscaCuenta.Focus()

            End If
        End If

        ' Reached after a passing validation, or in view and delete modes, which skip validation
        ' entirely.
        Txt_Descripcion.Focus()

    End Sub

    ''' <summary>
    ''' Opens the account picker and, when it leaves a number in NumCuentaContable, puts it in the
    ''' box and runs the same validation as typing it.
    ''' </summary>
    Private Sub BtnBuscaCuenta_Click(sender As Object, e As EventArgs) Handles BtnBuscaCuenta.Click

        ' Cleared first so a number left by an earlier search is not taken as this search's choice
        ' when the dialog is closed without picking.
        NumCuentaContable = ""

        On Error Resume Next
        FrmSelCuentaContable.ShowDialog()

        If Trim(NumCuentaContable) <> "" Then

            Txt_Cuenta.Text = NumCuentaContable
            Call Txt_Cuenta_LostFocus(sender, e)
        End If

    End Sub

    Private Sub Txt_Cuenta_TextChanged(sender As Object, e As EventArgs) Handles Txt_Cuenta.TextChanged


    End Sub
End Class
