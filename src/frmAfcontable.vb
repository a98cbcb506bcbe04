' Maintains rows of the afcontable table. It lists them in a grid, filtered by company, afcontable
' value and debit/credit combos, and lets the user add, edit, view or delete one row in a capture
' tab. A row is identified by the triple id_empresa, afcontable and tipo, taken from grid columns
' 0 to 2 of the current cell's row; TraerDatosSucursal, ModificaSucursal and EliminaSucursal all
' use that key. Each action button sets the shared AccionSucursales code (1 new, 2 modify, 3 view,
' 4 delete) and switches to the capture tab. CmdAceptar and CmdCancela branch on that code, then
' restore the buttons and reload the grid. Every query runs on the shared Glb_cnnServer
' connection.
Imports System.Data.SqlClient
Public Class frmAfcontable
    Dim id_empresa As String
    Dim id_sucursal As String
    Dim clave As String
    Dim icbo As Integer
    ''' <summary>
    ''' Holds the current culture's decimal separator, set on load. TTxtClave_KeyPress accepts it as
    ''' a key alongside digits.
    ''' </summary>
    Dim Sep As Char

    Private Sub FormateaGrid()
    End Sub
    ''' <summary>
    ''' Enables the capture fields for new and modify modes. The mode must already be set when this
    ''' runs: in modify mode (2) both combos are disabled afterwards, so the company and afcontable
    ''' loaded from the row can't be changed, while the account and clave5 boxes stay editable.
    ''' </summary>
    Private Sub ActivaControles()
        txtClave5.Enabled = True
        txtCuenta.Enabled = True
        CmbAfcontable.Enabled = True
        CmbEmpresas.Enabled = True
        txtClave5.Enabled = True
        txtCuenta.Enabled = True

        If AccionSucursales = 2 Then
            CmbAfcontable.Enabled = False
            CmbEmpresas.Enabled = False

            txtClave5.Enabled = True
            txtCuenta.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Used for view and delete modes, so the values loaded by TraerDatosSucursal are shown without
    ''' these fields being editable.
    ''' </summary>
    Private Sub DesActivaControles()
        txtClave5.Enabled = False
        txtCuenta.Enabled = False
        CmbAfcontable.Enabled = False
        CmbEmpresas.Enabled = False
        txtClave5.Enabled = False
    End Sub
    ''' <summary>
    ''' The action buttons and the Aceptar/Cancelar pair are always switched in opposite directions.
    ''' While a capture is open, only the confirm and cancel buttons respond.
    ''' </summary>
    Private Sub ActivaAcciones()
        cmdNuevo.Enabled = True
        cmdModificar.Enabled = True
        cmdConsultar.Enabled = True
        cmdEliminar.Enabled = True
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
    End Sub
    Private Sub DesActivaOpciones()
        CmdAceptar.Enabled = False
        CmdCancela.Enabled = False
    End Sub
    ''' <summary>
    ''' Only the account box is cleared here. The other capture fields keep whatever was last loaded
    ''' until TraerDatosSucursal overwrites them.
    ''' </summary>
    Private Sub Reset()
        txtCuenta.Text = ""
    End Sub


    ''' <summary>
    ''' Reloads the grid using whatever the three filter combos currently show.
    ''' </summary>
    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRefrescar.Click
        RellenaGrid()
    End Sub

    ''' <summary>
    ''' Loads the distinct company ids for the capture combo. It appends an empty row at the end of
    ''' the table, so index 0 is still the first real company. DisplayMember is the caption of the
    ''' query's single column.
    ''' </summary>
    Public Sub CargaEmpresas()
        Dim strSql As String
        Dim Data_Set As DataSet
        Dim Data_Adapter As SqlDataAdapter

        strSql = " select distinct(id_empresa) from empresas "
        strSql = strSql & " ORDER BY id_empresa "
        Data_Adapter = New SqlDataAdapter(strSql, Glb_cnnServer)
        Data_Set = New DataSet("ds")
        Data_Adapter.Fill(Data_Set)
        Data_Set.Tables(0).Rows.Add("")
        CmbEmpresas.DataSource = Data_Set.Tables(0)
        CmbEmpresas.DisplayMember = Data_Set.Tables(0).Columns(0).Caption.ToString
        CmbEmpresas.SelectedIndex = 0
    End Sub

    Public Sub CargaEmpresasFiltro()
        Dim strSql As String
        Dim Data_Set As DataSet
        Dim Data_Adapter As SqlDataAdapter

        strSql = " select distinct(id_empresa) from empresas "
        strSql = strSql & " ORDER BY id_empresa "
        Data_Adapter = New SqlDataAdapter(strSql, Glb_cnnServer)
        Data_Set = New DataSet("ds")
        Data_Adapter.Fill(Data_Set)
        Data_Set.Tables(0).Rows.Add("TODOS")
        CmbEmpresasConsulta.DataSource = Data_Set.Tables(0)
        CmbEmpresasConsulta.DisplayMember = Data_Set.Tables(0).Columns(0).Caption.ToString
        CmbEmpresasConsulta.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Loads the distinct afcontable values for the capture combo, with an empty row appended last
    ''' and the first real value selected.
    ''' </summary>
    Public Sub CargaAfcontable()
        Dim strSql As String
        Dim Data_Set As DataSet
        Dim Data_Adapter As SqlDataAdapter

        strSql = " select distinct(afcontable) from afcontable "
        strSql = strSql & " ORDER BY afcontable "
        Data_Adapter = New SqlDataAdapter(strSql, Glb_cnnServer)
        Data_Set = New DataSet("ds")
        Data_Adapter.Fill(Data_Set)
        Data_Set.Tables(0).Rows.Add("")
        CmbAfcontable.DataSource = Data_Set.Tables(0)
        CmbAfcontable.DisplayMember = Data_Set.Tables(0).Columns(0).Caption.ToString
        CmbAfcontable.SelectedIndex = 0
    End Sub

    Public Sub CargaAfcontableFiltro()
        Dim strSql As String
        Dim Data_Set As DataSet
        Dim Data_Adapter As SqlDataAdapter

        strSql = " select distinct(afcontable) from afcontable "
        strSql = strSql & " ORDER BY afcontable "
        Data_Adapter = New SqlDataAdapter(strSql, Glb_cnnServer)
        Data_Set = New DataSet("ds")
        Data_Adapter.Fill(Data_Set)
        Data_Set.Tables(0).Rows.Add("TODOS")
        CmbAfcontableFiltro.DataSource = Data_Set.Tables(0)
        CmbAfcontableFiltro.DisplayMember = Data_Set.Tables(0).Columns(0).Caption.ToString
        CmbAfcontableFiltro.SelectedIndex = 0
    End Sub


    Private Function EstableceSql(ByVal Cmd_consulta As SqlCommand) As String
        Dim strSql As String

        strSql = ""
        strSql = strSql & " select "
        strSql = strSql & " Id_empresa, "
        strSql = strSql & " Afcontable, "
        strSql = strSql & " Tipo, "
        strSql = strSql & " Orden, "
        strSql = strSql & " Descripcion, "
        strSql = strSql & " Cuenta, "
        strSql = strSql & " Debeohaber, "
        strSql = strSql & " clave, "
        strSql = strSql & " clave4, "
        strSql = strSql & " clave5 "
        strSql = strSql & " FROM afcontable  "
        strSql = strSql & " WHERE afcontable <> '-1' "

        If CmbEmpresasConsulta.Text <> "TODOS" Then
            strSql = strSql & " And id_empresa = @id_empresa"
            Cmd_consulta.Parameters.AddWithValue("@id_empresa", Trim(CmbEmpresasConsulta.Text))
        End If

        If CmbAfcontableFiltro.Text <> "TODOS" Then
            strSql = strSql & " AND Afcontable = @afcontable"
            Cmd_consulta.Parameters.AddWithValue("@afcontable", Trim(CmbAfcontableFiltro.Text))
        End If

        If CmbDebehaberFiltro.Text <> "TODOS" Then
            strSql = strSql & " AND Debeohaber = @debeohaber"
            Cmd_consulta.Parameters.AddWithValue("@debeohaber", Trim(CmbDebehaberFiltro.Text))
        End If

        strSql = strSql & " Order By Afcontable Asc "
        EstableceSql = strSql
    End Function


    ''' <summary>
    ''' Runs the filtered query and rebuilds the grid from scratch. Only seven columns reach the
    ''' grid; the clave columns are selected but not shown. The row count goes into the form title.
    ''' Any error jumps to L0, which restores the cursor, closes the reader and shows the error
    ''' text.
    ''' </summary>
    Private Sub RellenaGrid()
        On Error GoTo L0

        Dim strSql As String
        Dim Dr_Renglon As SqlDataReader
        Dim Cmd_consulta As SqlCommand
        Dim Contador As Integer

        Cmd_consulta = New SqlCommand("", Glb_cnnServer)
        strSql = EstableceSql(Cmd_consulta)
        Cmd_consulta.CommandText = strSql
        Dr_Renglon = Cmd_consulta.ExecuteReader
        Me.Cursor = Cursors.WaitCursor
        Grid.Rows.Clear()

        If Dr_Renglon.HasRows = True Then
            Do While Dr_Renglon.Read
                ' Trim converts each value to a string. A NULL column raises an error, which ends
                ' the fill at L0 with the rows added so far.
                Grid.Rows.Add(Trim(Dr_Renglon("id_empresa")), Trim(Dr_Renglon("afcontable")), Trim(Dr_Renglon("tipo")), Trim(Dr_Renglon("orden")), Trim(Dr_Renglon("descripcion")), Trim(Dr_Renglon("cuenta")), Trim(Dr_Renglon("debeohaber")))
                Contador = Contador + 1
            Loop
        End If

        Me.Text = My.Application.Info.ProductName & " ( " & Contador & " Afectaciones contables Encontradas ) "
        Me.Cursor = Cursors.Default

        ' Adds one trailing empty row painted yellow, so the grid always has at least one row.
        ' With zero matches Rows.Count is 1, which is what cmdConsultar tests for.
        Grid.Rows.Add("")
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow
        ' Closing the reader frees the shared connection for the next command on it.
        Dr_Renglon.Close()
        Dr_Renglon = Nothing
        Exit Sub
L0:
        Me.Cursor = Cursors.Default
        If Not Dr_Renglon Is Nothing Then Dr_Renglon.Close()
        Dr_Renglon = Nothing
        MsgBox(Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error ( RellenaGrid )")
    End Sub

    Private Sub frmXmlSucursales_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VOficina.btnMostrar(CmdRefrescar)
        ' The culture's separator is a string; assigning it to the Char field keeps its first
        ' character.
        Sep = Application.CurrentCulture.NumberFormat.NumberDecimalSeparator
        FormateaGrid()
        icbo = 0
        CargaEmpresas()
        CargaEmpresasFiltro()
        CargaAfcontable()
        CargaAfcontableFiltro()

        icbo = 1
        CmbEmpresasConsulta.Text = "TODOS"
        ' Gives the capture company combo a fixed default value.
        CmbEmpresas.Text = "MIDAZA"
        CmbAfcontableFiltro.Text = "TODOS"
        CmbDebehaberFiltro.Text = "TODOS"
        CmbDebeohaber.SelectedIndex = 0
        RellenaGrid()

        ' Only for an "INCLUYENTE" profile, compared after trimming and uppercasing, are the four
        ' action buttons handed to VOficina.EvaluarAcciones.
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then
            VOficina.EvaluarAcciones(Me.Name, cmdNuevo, cmdModificar, cmdConsultar, cmdEliminar)
        End If
    End Sub

    ''' <summary>
    ''' Any error from these size assignments is ignored. Example: a 600-pixel form with a 100-pixel
    ''' action frame gives the tab 470; an 80-pixel query frame then leaves the grid 360.
    ''' </summary>
    Private Sub frmXmlSucursales_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        SSTab.Height = Me.Height - FrameAcciones.Height - 30
        Grid.Height = SSTab.Height - FrameConsultas.Height - 30

    End Sub


    ''' <summary>
    ''' Looks up the grid's current row by its three key cells and copies the stored record into the
    ''' capture controls. It returns True only when a record is found. If the current row is the
    ''' yellow blank one, its empty cells raise an error, which lands in L0 and returns False after
    ''' showing the message.
    ''' </summary>
    Public Function TraerDatosSucursal() As Boolean
        On Error GoTo L0
        Dim strSql As String
        Dim Dr_Renglon As SqlDataReader

        strSql = ""
        strSql = strSql & " SELECT "
        strSql = strSql & " Id_empresa, "
        strSql = strSql & " Afcontable, "
        strSql = strSql & " Tipo, "
        strSql = strSql & " Orden, "
        strSql = strSql & " Descripcion, "
        strSql = strSql & " Cuenta, "
        strSql = strSql & " Debeohaber, "
        strSql = strSql & " clave, "
        strSql = strSql & " clave4, "
        strSql = strSql & " clave5 "
        strSql = strSql & " FROM afcontable  "
        strSql = strSql & " WHERE id_Empresa = @id_empresa "
        strSql = strSql & " And afcontable = @afcontable "
        strSql = strSql & " And tipo = @tipo "
        Dim Cmd_consulta As New SqlCommand(strSql, Glb_cnnServer)
        Cmd_consulta.Parameters.AddWithValue("@id_empresa", Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(0).Value.ToString))
        Cmd_consulta.Parameters.AddWithValue("@afcontable", Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(1).Value.ToString))
        Cmd_consulta.Parameters.AddWithValue("@tipo", Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(2).Value.ToString))
        Dr_Renglon = Cmd_consulta.ExecuteReader
        ' The result starts as False, so an empty result set returns False without touching the
        ' controls.
        TraerDatosSucursal = False

        If Dr_Renglon.HasRows = True Then
            ' Only the first matching record is read. The key triple is expected to pick one row.
            Dr_Renglon.Read()

            CmbEmpresas.Text = Trim(Dr_Renglon("id_empresa"))
            CmbAfcontable.Text = Trim(Dr_Renglon("Afcontable"))
            txtTipo.Text = Trim(Dr_Renglon("Tipo"))
            txtOrden.Text = Trim(Dr_Renglon("Orden"))
            txtDescripcion.Text = Trim(Dr_Renglon("Descripcion"))
            txtCuenta.Text = Trim(Dr_Renglon("Cuenta"))
            CmbDebeohaber.Text = Trim(Dr_Renglon("Debeohaber"))
            txtClave.Text = Trim(Dr_Renglon("clave"))
            txtClave4.Text = Trim(Dr_Renglon("clave4"))
            txtClave5.Text = Trim(Dr_Renglon("clave5"))

            TraerDatosSucursal = True
        End If

        Dr_Renglon.Close()
        Dr_Renglon = Nothing
        Exit Function
L0:
        If Not Dr_Renglon Is Nothing Then Dr_Renglon.Close()
        Dr_Renglon = Nothing
        TraerDatosSucursal = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( TraerDatosSucursal )")
    End Function
    ''' <summary>
    ''' The new values come from the form and the match is on the grid's original key. A database
    ''' error shows its text and returns False. Returns True once
    ''' ExecuteNonQuery completes, including when zero rows match.
    ''' </summary>
    Private Function ModificaSucursal(ByVal Id_Empresa As String, ByVal id_Sucursal As String) As Boolean
        On Error GoTo L0
        Dim strSql As String

        strSql = ""
        strSql = strSql & " Update afcontable set "
        strSql = strSql & " Id_empresa = @id_empresa,"
        strSql = strSql & " Afcontable = @afcontable,"
        strSql = strSql & " Tipo = @tipo,"
        strSql = strSql & " Orden = @orden,"
        strSql = strSql & " Descripcion = @descripcion,"
        strSql = strSql & " Cuenta = @cuenta,"
        strSql = strSql & " Debeohaber = @debeohaber,"
        strSql = strSql & " clave = @clave,"
        strSql = strSql & " clave4 = @clave4,"
        strSql = strSql & " clave5 = @clave5"
        strSql = strSql & " WHERE id_Empresa = @id_empresa_ant "
        strSql = strSql & " And afcontable = @afcontable_ant "
        strSql = strSql & " And tipo = @tipo_ant "
        ' The SET values come from the form and the WHERE values from the grid row. This lets the
        ' update change the key columns themselves while still finding the row as it was listed.
        Dim Cmd_consulta As New SqlCommand(strSql, Glb_cnnServer)
        Cmd_consulta.Parameters.AddWithValue("@id_empresa", Trim(CmbEmpresas.Text))
        Cmd_consulta.Parameters.AddWithValue("@afcontable", Trim(CmbAfcontable.Text))
        Cmd_consulta.Parameters.AddWithValue("@tipo", Trim(txtTipo.Text))
        Cmd_consulta.Parameters.AddWithValue("@orden", Trim(txtOrden.Text))
        Cmd_consulta.Parameters.AddWithValue("@descripcion", Trim(txtDescripcion.Text))
        Cmd_consulta.Parameters.AddWithValue("@cuenta", Trim(txtCuenta.Text))
        Cmd_consulta.Parameters.AddWithValue("@debeohaber", Trim(CmbDebeohaber.Text))
        Cmd_consulta.Parameters.AddWithValue("@clave", Trim(txtClave.Text))
        Cmd_consulta.Parameters.AddWithValue("@clave4", Trim(txtClave4.Text))
        Cmd_consulta.Parameters.AddWithValue("@clave5", Trim(txtClave5.Text))
        Cmd_consulta.Parameters.AddWithValue("@id_empresa_ant", Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(0).Value.ToString))
        Cmd_consulta.Parameters.AddWithValue("@afcontable_ant", Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(1).Value.ToString))
        Cmd_consulta.Parameters.AddWithValue("@tipo_ant", Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(2).Value.ToString))
        Cmd_consulta.ExecuteNonQuery()
        ModificaSucursal = True
        Exit Function
L0:
        ModificaSucursal = False
        MsgBox(Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error ( ModificaSucursal )")
    End Function

    ''' <summary>
    ''' Deletes the row matching the key in the current grid row. It returns True once the statement
    ''' runs, even if nothing matched, and False after showing the error text.
    ''' </summary>
    Private Function EliminaSucursal(ByVal id_Empresa As String, ByVal id_Sucursal As String) As Boolean
        On Error GoTo L0
        Dim strSql As String

        strSql = ""
        strSql = strSql & " Delete afcontable "
        strSql = strSql & " WHERE id_Empresa = @id_empresa "
        strSql = strSql & " And afcontable = @afcontable "
        strSql = strSql & " And tipo = @tipo "
        Dim Cmd_consulta As New SqlCommand(strSql, Glb_cnnServer)
        Cmd_consulta.Parameters.AddWithValue("@id_empresa", Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(0).Value.ToString))
        Cmd_consulta.Parameters.AddWithValue("@afcontable", Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(1).Value.ToString))
        Cmd_consulta.Parameters.AddWithValue("@tipo", Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(2).Value.ToString))
        Cmd_consulta.ExecuteNonQuery()
        EliminaSucursal = True
        Exit Function
L0:
        EliminaSucursal = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( EliminaSucursal )")
    End Function

    ''' <summary>
    ''' The mode is set to 1 before ActivaControles runs, so the combos stay enabled for a new
    ''' entry.
    ''' </summary>
    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click
        AccionSucursales = 1
        Reset()
        DesActivaAcciones()
        ActivaOpciones()
        ActivaControles()
        SSTab.SelectedTab = TabCaptura
        Me.Text = My.Application.Info.ProductName & " ( Registrar Nueva afectacion contable ) "
    End Sub
    Private Sub cmdModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModificar.Click
        ' The row count check runs before anything else. TraerDatosSucursal then decides whether
        ' the selected row can be loaded.
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Celda Invalida")
            Exit Sub
        End If

        ' Must precede ActivaControles below, which reads this code to lock the company and
        ' afcontable combos.
        AccionSucursales = 2

        If TraerDatosSucursal() = True Then
            ActivaControles()
            ActivaOpciones()
            DesActivaAcciones()
            SSTab.SelectedTab = TabCaptura
            Me.Text = My.Application.Info.ProductName & " ( Modificar afectacion contable ) "
        Else
            MsgBox("La Sucursal Seleccionada No Se Localizo, Refresca Datos e Intenta de Nuevo", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "afectacion contable no Localizada")
        End If
    End Sub
    Private Sub cmdConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConsultar.Click
        ' A count of 1 means only the trailing yellow row exists, so there is no record to view.
        If Grid.Rows.Count <= 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Celda Invalida")
            Exit Sub
        End If

        AccionSucursales = 3

        If TraerDatosSucursal() = True Then
            DesActivaControles()
            ActivaOpciones()
            DesActivaAcciones()
            SSTab.SelectedTab = TabCaptura
            Me.Text = My.Application.Info.ProductName & " ( Consultando afectacion contable )"
        Else
            MsgBox("La afectacion contable Seleccionada No Se Localizo, Refresca Los Datos e Intenta de Nuevo", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Sucursal no Localizada")
        End If
    End Sub
    Private Sub cmdEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEliminar.Click
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Celda Invalida")
            Exit Sub
        End If

        ' Mode 4 is set before the movement check. If the check refuses, the code stays 4 while
        ' the buttons are unchanged.
        AccionSucursales = 4

        ' A non-zero result from SucursalSePuedeEliminar stops the delete before any record is
        ' loaded.
        If SucursalSePuedeEliminar(Trim(id_empresa), Trim(id_sucursal)) <> 0 Then
            MsgBox("La Sucursal : " & Trim(id_sucursal) & " tiene movimientos en la base de datos" & vbCr & "No puede ser eliminada, puedes cambiar el estatus a INACTIVO.", MsgBoxStyle.Information, "La Sucursal no puede ser eliminada")
            Exit Sub
        End If

        ' The row is shown read-only so the user confirms the actual delete through CmdAceptar,
        ' which runs EliminaSucursal.
        If TraerDatosSucursal() = True Then
            DesActivaControles()
            ActivaOpciones()
            DesActivaAcciones()
            SSTab.SelectedTab = TabCaptura
            Me.Text = My.Application.Info.ProductName & "( Eliminar Sucursal )"
        Else
            MsgBox("La Sucursal Seleccionado No Se Localizo, Refresca Los Datos e Intenta de Nuevo", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Sucursal no Localizado")
        End If
    End Sub

    ''' <summary>
    ''' Completes the action selected by AccionSucursales. A blank account box blocks every mode,
    ''' including plain viewing. On success, each branch clears the account box, returns to the
    ''' query tab and swaps the button groups back. If an insert, update or delete fails, or the
    ''' user answers No, the capture tab stays open with Aceptar/Cancelar still active.
    ''' </summary>
    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        If Len(Trim(txtCuenta.Text)) <= 0 Then
            MsgBox("El id de la Sucursal es Obligatorio, Verifica la Informacion ", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Falta id de la Sucursal")
            Exit Sub
        End If

        If AccionSucursales = 1 Then
            ' For new entries only, a positive ExisteSucursal count stops the insert before any
            ' SQL runs.
            If ExisteSucursal(Trim(Glb_Id_Empresa), Trim(txtCuenta.Text)) > 0 Then
                MsgBox("La Sucursal con el id_sucursal = " & Trim(txtCuenta.Text) & vbCr & " ya existe en la base de datos, Verifica la Informacion", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "La Sucursal : " & Trim(txtCuenta.Text) & " ya existe")
                Exit Sub
            End If
        End If

        Select Case AccionSucursales
            Case 1
                If InsertaSucursal() = True Then
                    MsgBox("La Sucursal : " & Trim(txtCuenta.Text) & " Se Registro Correctamente", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Sucursal Registrada Correctamente")
                    Reset()
                    SSTab.SelectedTab = TabConsulta
                    ActivaAcciones()
                    DesActivaOpciones()
                End If
            Case 2
                If MsgBox("Modificar la Sucursal : " & Trim(txtCuenta.Text) & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = MsgBoxResult.Yes Then
                    If ModificaSucursal(Trim(Glb_Id_Empresa), Trim(txtCuenta.Text)) = True Then
                        Reset()
                        SSTab.SelectedTab = TabConsulta
                        ActivaAcciones()
                        DesActivaOpciones()
                    End If
                End If
            ' View mode has nothing to save and just closes the capture.
            Case 3
                Reset()
                SSTab.SelectedTab = TabConsulta
                ActivaAcciones()
                DesActivaOpciones()
            Case 4
                If MsgBox("Deseas Eliminar la Sucursal : " & Trim(txtCuenta.Text) & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = MsgBoxResult.Yes Then
                    If EliminaSucursal(Trim(Glb_Id_Empresa), Trim(txtCuenta.Text)) = True Then
                        Reset()
                        SSTab.SelectedTab = TabConsulta
                        ActivaAcciones()
                        DesActivaOpciones()
                    End If
                End If
        End Select
        ' The title reset and grid reload run whatever the outcome, so the grid reflects the
        ' database even when the capture stays open.
        Me.Text = My.Application.Info.ProductName
        RellenaGrid()
    End Sub
    ''' <summary>
    ''' Inserts a row built from the capture controls. Orden is the only value passed without Trim.
    ''' It returns True once ExecuteNonQuery completes; a database error, such as a key clash, shows
    ''' its text and returns False.
    ''' </summary>
    Public Function InsertaSucursal() As Boolean
        On Error GoTo L0
        Dim strSql As String

        strSql = ""
        strSql = strSql & " Insert Into "
        strSql = strSql & " afcontable "
        strSql = strSql & " (id_empresa, "
        strSql = strSql & " afcontable, "
        strSql = strSql & " tipo, "
        strSql = strSql & " orden, "
        strSql = strSql & " descripcion, "
        strSql = strSql & " cuenta, "
        strSql = strSql & " clave, "
        strSql = strSql & " clave4, "
        strSql = strSql & " clave5, "
        strSql = strSql & " debeohaber)"
        strSql = strSql & " Values ("
        strSql = strSql & " @id_empresa,"
        strSql = strSql & " @afcontable,"
        strSql = strSql & " @tipo,"
        strSql = strSql & "@orden,"
        strSql = strSql & " @descripcion,"
        strSql = strSql & " @cuenta,"
        strSql = strSql & " @clave,"
        strSql = strSql & " @clave4,"
        strSql = strSql & " @clave5,"
        strSql = strSql & " @debeohaber)"

        Dim Cmd_consulta As New SqlCommand(strSql, Glb_cnnServer)
        Cmd_consulta.Parameters.AddWithValue("@id_empresa", Trim(CmbEmpresas.Text))
        Cmd_consulta.Parameters.AddWithValue("@afcontable", Trim(CmbAfcontable.Text))
        Cmd_consulta.Parameters.AddWithValue("@tipo", Trim(txtTipo.Text))
        Cmd_consulta.Parameters.AddWithValue("@orden", txtOrden.Text)
        Cmd_consulta.Parameters.AddWithValue("@descripcion", Trim(txtDescripcion.Text))
        Cmd_consulta.Parameters.AddWithValue("@cuenta", Trim(txtCuenta.Text))
        Cmd_consulta.Parameters.AddWithValue("@clave", Trim(txtClave.Text))
        Cmd_consulta.Parameters.AddWithValue("@clave4", Trim(txtClave4.Text))
        Cmd_consulta.Parameters.AddWithValue("@clave5", Trim(txtClave5.Text))
        Cmd_consulta.Parameters.AddWithValue("@debeohaber", Trim(CmbDebeohaber.Text))
        Cmd_consulta.ExecuteNonQuery()
        InsertaSucursal = True
        Exit Function
L0:
        InsertaSucursal = False
        MsgBox(Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error ( InsertaSucursal )")
    End Function

    ''' <summary>
    ''' Modes 1, 2 and 4 to 7 show a cancel notice first; view mode (3) closes silently. Any other
    ''' code only retitles the form and reloads the grid.
    ''' </summary>
    Private Sub CmdCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancela.Click
        Select Case AccionSucursales
            Case 1, 2, 4, 5, 6, 7
                MsgBox("Accion Cancelada", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Cancelar")
                Reset()
                SSTab.SelectedTab = TabConsulta
                ActivaAcciones()
                DesActivaOpciones()
            Case 3
                Reset()
                SSTab.SelectedTab = TabConsulta
                ActivaAcciones()
                DesActivaOpciones()
        End Select
        Me.Text = My.Application.Info.ProductName
        RellenaGrid()
    End Sub

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        ' The shared action code is set back to 0 so no mode is left active after the form closes.
        AccionSucursales = 0
        Me.Close()
    End Sub
    Private Sub CmbEmpresa_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub FrameAcciones_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrameAcciones.Enter
    End Sub

    Private Sub ChkTaller_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub TabCaptura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabCaptura.Click
    End Sub

    Private Sub TxtClave_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Lets through digits, the culture's decimal separator and control keys such as backspace. Any
    ''' other key is swallowed by setting Handled.
    ''' </summary>
    Private Sub TTxtClave_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Char.IsNumber(e.KeyChar) Or e.KeyChar.Equals(Sep) Or Char.IsControl(e.KeyChar) Then
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click
    End Sub
End Class
