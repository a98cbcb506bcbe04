' Links XML comprobante files to the policy number typed in txtPoliza and lists the links already
' stored for it. RellenaGrid fills the grid from rel_polizacomprobantes for that policy and always
' appends one blank yellow row. Picking a file fills the detail fields through ExtraerInfoXml.
' CmdAceptar sends the path and policy to SP_SetXMLtoRelPolizaComprobante with 1 as the third
' argument, and cmdEliminar sends 0 plus the selected row's id. iAccionMovMaq holds the action in
' progress and returns to 0 afterwards; Reset reads it to decide whether the policy fields
' survive.
Imports System.Data.SqlClient
Public Class FrmAgregaXMLaPoliza
    ''' <summary>
    ''' Holds the id read from the grid's Colid_Usuario column just before it is passed to
    ''' TraerDatosUsuario.
    ''' </summary>
    Private Usuario As String
    ''' <summary>
    ''' Action code shared by the handlers: 1 is set by cmdNuevo and CmdAceptar, 4 by cmdEliminar,
    ''' and 0 means idle. Reset and aceptar branch on it, so set it before calling them.
    ''' </summary>
    Private iAccionMovMaq As Integer
    Private QR As String

    Private Sub FormateaGrid()


    End Sub

    Private Sub ActivaControles()

    End Sub
    Private Sub DesActivaControles()

    End Sub
    Private Sub ActivaAcciones()
        cmdRefrescar.Enabled = True
    End Sub

    Private Sub ActivaOpciones()
        CmdAceptar.Enabled = True
    End Sub
    ''' <summary>
    ''' Disables both delete and refresh, but ActivaAcciones re-enables only refresh, so delete
    ''' stays off after a cancel.
    ''' </summary>
    Private Sub DesActivaAcciones()
        cmdEliminar.Enabled = False
        cmdRefrescar.Enabled = False
    End Sub
    Private Sub DesActivaOpciones()
        CmdAceptar.Enabled = False
    End Sub

    ''' <summary>
    ''' The policy number and its total are cleared only when no action is running. During an action
    ''' (code 1 or 4) txtPoliza survives, so the RellenaGrid that follows reloads the same policy.
    ''' </summary>
    Private Sub Reset()
        If iAccionMovMaq = 0 Then
            txtPoliza.Clear()
            txtTotalPoliza.Clear()
        End If

        txtFile.Clear()
        txtRFC.Clear()
        txtTotal.Clear()
        txtUUID.Clear()
        ' Both pickers fall back to the current date and time instead of keeping values from the
        ' previous file.
        dtpFecha.Value = Date.Now
        dtpFechaPoliza.Value = Date.Now
    End Sub

    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Code 1 makes the later Reset keep the policy fields.
        iAccionMovMaq = 1
        DesActivaAcciones()
        ActivaOpciones()
        ActivaControles()
        Reset()
        Text = My.Application.Info.ProductName + " ( Nuevo Usuario )"
    End Sub
    ''' <summary>
    ''' The first load queries with whatever text txtPoliza holds at that moment.
    ''' </summary>
    Private Sub FrmInventarioSistemas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormateaGrid()
        RellenaGrid()
    End Sub

    Private Sub FrmInventarioSistemas_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' Any error raised while resizing is ignored, so layout never interrupts the form; the tab
        ' keeps 40 pixels below the action frame, and the grid keeps 40 below the query frame.
        On Error Resume Next
        SSTab.Height = Me.Height - FrameAcciones.Height - 40
        Grid.Height = SSTab.Height - FrameConsultas.Height - 40
    End Sub
    Private Sub cmdModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        Else
            AccionUsuarios = eAccion.Modificar
            ' The id comes from the current cell's row, and TraerDatosUsuario's result decides
            ' whether the edit controls are enabled or an error is shown.
            Usuario = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("Colid_Usuario").Value.ToString()
            If TraerDatosUsuario(Usuario) = True Then
                ActivaControles()
                ActivaOpciones()
                DesActivaAcciones()
                Text = My.Application.Info.ProductName + " ( Modificar Usuario )"
            Else
                MsgBox("El usuario : " + Trim(Usuario) + " no se localizo, refresca datos, intenta de nuevo", MsgBoxStyle.Critical, "Usuario no Localizado")
            End If
        End If

    End Sub

    Private Sub cmdConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' One row means no data, because RellenaGrid always appends a blank row; for example, a
        ' policy with no links leaves Grid.Rows.Count at 1.
        If Grid.Rows.Count <= 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        Else
            AccionUsuarios = eAccion.Consultar
            Usuario = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("Colid_Usuario").Value.ToString()
            If TraerDatosUsuario(Usuario) = True Then
                DesActivaControles()
                ActivaOpciones()
                DesActivaAcciones()
                Text = My.Application.Info.ProductName + " ( Consultando Usuario )"
            Else
                MsgBox("El usuario : " + Trim(Usuario) + " no se localizo, refresca datos, intenta de nuevo", MsgBoxStyle.Critical, "Usuario no Localizado")
            End If
        End If
    End Sub

    Private Sub cmdEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEliminar.Click
        iAccionMovMaq = 4
        If Grid.Rows.Count <= 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        Else
            ' The blank yellow row has an empty ColID, which is caught next so it is never sent
            ' for deletion.
            Dim sIdRel As String = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColID").Value.ToString()
            If sIdRel = "" Then
                MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
                ' The action code is put back to 0 before leaving, so a later Reset clears the
                ' policy fields as usual.
                iAccionMovMaq = 0
                Exit Sub
            End If
            ' Implicit String to Integer conversion; a non-numeric id raises a conversion error
            ' here.
            Dim iidrelXML As Integer = sIdRel
            Dim sXML As String = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColXML").Value.ToString()
            ' Deletion passes an empty path, the current policy, 0 as the third argument and the
            ' relation id; the grid reloads only when the call returns True.
            If SP_SetXMLtoRelPolizaComprobante("", txtPoliza.Text, 0, iidrelXML) Then
                MsgBox("La relacion se elimino correctamente..", MsgBoxStyle.Information, "Relacion eliminada")
                Reset()
                RellenaGrid()
            Else
                MsgBox("No se pudo eliminar la relacion.", MsgBoxStyle.Information, "Relacion no eliminada")
                Cursor = Cursors.Default
            End If
            ' Runs on both outcomes while the code is still 4, so the policy survives; only
            ' afterwards does the form return to idle.
            Reset()
            DesActivaControles()
            iAccionMovMaq = 0
        End If
    End Sub
    Private Function EstableceSql() As String
        Dim sSql As String = ""
        sSql = sSql & " " & " select "
        sSql = sSql & " " & "id_rel, "
        sSql = sSql & " " & "uuid, "
        sSql = sSql & " " & "rfc_emisor, "
        sSql = sSql & " " & "Fecha_Comprobante, "
        sSql = sSql & " " & "total, "
        sSql = sSql & " " & "CFDI_XML "
        sSql = sSql & " " & "from "
        sSql = sSql & " " & "rel_polizacomprobantes "
        sSql = sSql & " " & "where Poliza = @Poliza"
        sSql = sSql & " " & "Order By Fecha_Comprobante "
        Return sSql
    End Function
    Private Sub RellenaGrid()
        Dim sSql As String = ""
        Dim iNum_Rows As Integer
        sSql = EstableceSql()
        ' Uses the shared Glb_cnnServer, which must already be open for ExecuteReader to succeed.
        Dim cmd As New SqlCommand(sSql, Glb_cnnServer)
        cmd.Parameters.AddWithValue("@Poliza", txtPoliza.Text)
        Dim dr As SqlDataReader
        dr = cmd.ExecuteReader
        Try
        Cursor = Cursors.WaitCursor
        ' Rows are added positionally, so the grid's column order must be id, uuid, RFC, date,
        ' total, XML.
        Grid.Rows.Clear()
        If dr.HasRows Then
            Do While dr.Read
                Grid.Rows.Add(Trim(dr("id_rel")), Trim(dr("uuid")), Trim(dr("rfc_emisor")), Trim(dr("fecha_comprobante")), Trim(dr("total")), Trim(dr("cfdi_xml")))
                iNum_Rows += 1
            Loop
        End If
        ' The count in the title covers only database rows, not the blank row added next.
        Text = My.Application.Info.ProductName + " ( " & iNum_Rows & " Usuarios Encontrados)"
        Cursor = Cursors.Default
        ' This trailing blank row is why cmdEliminar and cmdConsultar treat a count of 1 as empty
        ' and reject an empty ColID.
        Grid.Rows.Add("", "", "", "", "", "")
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow
        Finally
            ' Closing in Finally frees the connection for the next command, because a
            ' SqlConnection without MARS allows only one open reader.
            dr.Close()
        End Try
        dr = Nothing
    End Sub

    ''' <summary>
    ''' Returns True when the query by id finds at least one row and False when none match. Any
    ''' runtime error jumps to L0, which closes the reader, returns False and shows the error text.
    ''' </summary>
    Public Function TraerDatosUsuario(ByVal id_Usuario As String) As Boolean
        On Error GoTo L0
        Dim dr As SqlDataReader
        Dim sSql As String = ""
        sSql = sSql + " Select "
        sSql = sSql + " id,  "
        sSql = sSql + " usuario,  "
        sSql = sSql + " Nombre,  "
        sSql = sSql + " PreAlias, "
        sSql = sSql + " Contraseña, "
        sSql = sSql + " Telefono, "
        sSql = sSql + " id_grupo, "
        sSql = sSql + " id_perfil, "
        sSql = sSql + " Correo, "
        sSql = sSql + " Estatus, "
        sSql = sSql + " Fum, "
        sSql = sSql + " coalesce(Id_usuario_Fum,'') as id_usuario_fum "
        sSql = sSql + " From NombresUsuarioWeb    "
        sSql = sSql & " Where id = @id   "
        Dim cmd As New SqlCommand(sSql, Glb_cnnServer)
        ' The id is trimmed, so grid values with padding still match.
        cmd.Parameters.AddWithValue("@id", Trim(id_Usuario))
        dr = cmd.ExecuteReader
        TraerDatosUsuario = False
        If dr.HasRows Then
            Do While dr.Read()
                If dr("Estatus") = 1 Then
                End If
            Loop
            TraerDatosUsuario = True
        End If
        dr.Close()
        dr = Nothing
        Exit Function
L0:
        If dr IsNot Nothing Then dr.Close()
        dr = Nothing
        TraerDatosUsuario = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( TraerDatosUsuario )")

    End Function
    ''' <summary>
    ''' With code 1 it submits the chosen file for the current policy exactly as CmdAceptar does. It
    ''' then resets and returns the code to 0 whatever the outcome.
    ''' </summary>
    Sub aceptar()
        If iAccionMovMaq = 1 Or iAccionMovMaq = 2 Then
        End If
        Select Case iAccionMovMaq
            Case 1
                If SP_SetXMLtoRelPolizaComprobante(txtFile.Text, txtPoliza.Text, 1, 0) Then
                    MsgBox("El movimiento se registro correctamente.", MsgBoxStyle.Information, "Movimiento Maquinaria")
                Else
                    MsgBox("No se registro el movimiento.", MsgBoxStyle.Information, "Movimiento Maquinaria")
                    Cursor = Cursors.Default
                End If
            Case 2

        End Select
        Reset()
        DesActivaControles()
        iAccionMovMaq = 0
    End Sub

    Private Function InsertaUsuario() As Boolean
        On Error GoTo L0
        Dim sSql As String = ""
        Dim cmd As SqlCommand

        Dim bEstatus As Integer
        sSql = ""
        sSql = sSql + " Insert into   "
        sSql = sSql + " NombresUsuarioWeb (    "
        sSql = sSql + " usuario,      "
        sSql = sSql + " Contraseña,   "
        sSql = sSql + " PreAlias,     "
        sSql = sSql + " Nombre,       "
        sSql = sSql + " Telefono,     "
        sSql = sSql + " id_grupo,"
        sSql = sSql + " id_perfil,    "
        sSql = sSql + " Correo,       "
        sSql = sSql + " Estatus,      "
        sSql = sSql + " Fum,          "
        sSql = sSql + " id_usuario)      "
        sSql = sSql + " Values (      "
        sSql = sSql & " '" & bEstatus & "', "
        sSql = sSql + " '" & Format(Date.Now, "yyyy/MM/dd HH:mm:ss") & "',    "
        sSql = sSql + " @id_usuario)           "
        cmd = New SqlCommand(sSql, Glb_cnnServer)
        cmd.Parameters.AddWithValue("@id_usuario", Trim(Glb_Usuario))
        cmd.ExecuteNonQuery()
        Return True
        Exit Function
L0:
        InsertaUsuario = False
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error (InsertaUsuario)")
    End Function

    Private Function ModificaUsuario(ByVal id_usuario As String) As Boolean
        Dim cmd As SqlCommand
        Dim bEstatus As Integer
        Dim sSql As String = ""
        On Error GoTo L0

        sSql = ""
        sSql = sSql & " Update NombresUsUarioWeb   "
        sSql = sSql & " Estatus       = " & bEstatus & ","
        sSql = sSql & " Fum           = '" & Format(Date.Now, "yyyy/MM/dd HH:mm:ss") & "'," 'fum
        sSql = sSql & " id_usuario_fum = @id_usuario_fum"
        cmd = New SqlCommand(sSql, Glb_cnnServer)
        cmd.Parameters.AddWithValue("@id_usuario_fum", Trim(Glb_Usuario))
        cmd.ExecuteNonQuery()
        Return True
        Exit Function
L0:
        ModificaUsuario = False
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( ModificaUsuario )")
    End Function

    ''' <summary>
    ''' Deletes every XmlUsuarios row for the trimmed id and returns True when the command runs. Any
    ''' error shows its text and returns False.
    ''' </summary>
    Private Function EliminaUsuarios(ByVal id_usuario As String) As Boolean
        On Error GoTo L0
        Dim sSql As String = ""
        sSql = ""
        sSql = sSql & " Delete XmlUsuarios    "
        sSql = sSql & " Where  id_Usuario     = @id_Usuario "

        Dim cmd As New SqlCommand(sSql, Glb_cnnServer)
        cmd.Parameters.AddWithValue("@id_Usuario", Trim(id_usuario))
        cmd.ExecuteNonQuery()
        Return True
        Exit Function
L0:
        EliminaUsuarios = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( EliminaUsuarios )")
    End Function


    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        ' Setting 1 first makes the Reset after a successful save keep txtPoliza, so RellenaGrid
        ' reloads the links for the same policy.
        iAccionMovMaq = 1
        ' An empty path stops here without calling the stored procedure.
        If txtFile.Text = "" Then
            MsgBox("por favor seleccione el archivo XML.", MsgBoxStyle.Information, "Ingresar XML")
            Exit Sub
        End If
        If SP_SetXMLtoRelPolizaComprobante(txtFile.Text, txtPoliza.Text, 1, 0) Then
            MsgBox("El movimiento se registro correctamente.", MsgBoxStyle.Information, "Movimiento Maquinaria")
            Reset()
            RellenaGrid()
        Else
            MsgBox("No se registro el movimiento.", MsgBoxStyle.Information, "Movimiento Maquinaria")
            Cursor = Cursors.Default
        End If

        ' Runs after either outcome while the code is still 1, clearing the file fields but
        ' keeping the policy; only then does the form go idle.
        Reset()
        DesActivaControles()
        iAccionMovMaq = 0
    End Sub

    Private Sub CmdCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Both branches reset the fields and return to the query tab with refresh enabled and
        ' accept disabled; only the editing actions also show the cancel message.
        Select Case AccionUsuarios
            Case eAccion.Alta, eAccion.Modificar, eAccion.Eliminar, eAccion.Autorizar, eAccion.Desautorizar, eAccion.Ejecutar
                MsgBox("Accion Cancelada", MsgBoxStyle.Exclamation, "Cancelar")
                Reset()
                SSTab.SelectedTab = TabConsulta
                ActivaAcciones()
                DesActivaOpciones()
            Case eAccion.Consultar
                Reset()
                SSTab.SelectedTab = TabConsulta
                ActivaAcciones()
                DesActivaOpciones()
        End Select
        Text = My.Application.Info.ProductName
    End Sub

    Private Sub CmdCancela_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The flag stays True while the pointer is over the cancel button, so
        ' TxtId_Usuario_LostFocus skips its checks when focus leaves to click it.
        BtnCancelar = True
    End Sub

    Private Sub CmdCancela_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
        BtnCancelar = True
    End Sub

    Private Sub CmdCancela_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        BtnCancelar = False
    End Sub
    Private Sub CmdSalir_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseEnter
        ' The exit button sets the same flag as cancel, so leaving the form skips the lost-focus
        ' checks too.
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseLeave
        BtnCancelar = False
    End Sub
    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        ' Setting 0 first makes Reset clear the policy fields as well before the form closes.
        iAccionMovMaq = 0
        Reset()
        Me.Close()
    End Sub

    Private Sub CmbTipo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub TxtId_Usuario_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If BtnCancelar Then
            Exit Sub
        Else
            Select Case AccionUsuarios
                Case eAccion.Alta
                Case eAccion.Modificar
                Case eAccion.Eliminar
                Case eAccion.Consultar
            End Select
        End If
    End Sub

    Private Sub BtnExporta_a_Excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Exports only after a Yes answer, with the wait cursor shown during the export.
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Exportar a Excel") = MsgBoxResult.Yes Then
            Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Cursor = Cursors.Default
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

    Private Sub TxtNombre_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click

        Dim fichero As New OpenFileDialog


        ' The dialog lists only .xml files, and nothing changes if the user cancels it.
        fichero.Filter = "Archivo XML|*.xml"
        If fichero.ShowDialog() = DialogResult.OK Then
            txtFile.Text = fichero.FileName
            ExtraerInfoXml(txtFile.Text)
            Dim data(4) As String
            ' The returned array is read by position: 0 is the RFC, 1 the date, 2 goes to
            ' btnmoneda, 3 the total and 4 the UUID; it replaces the five-slot array declared
            ' above.
            data = ExtraerInfoXml(txtFile.Text)
            txtRFC.Text = data(0)
            txtTotal.Text = data(3)
            ' The date text is converted implicitly to Date, so a value that cannot be parsed
            ' raises a conversion error.
            dtpFecha.Value = data(1)
            btnmoneda.Text = data(2)
            txtUUID.Text = data(4)

        End If
    End Sub

    Private Sub FrameAcciones_Enter(sender As Object, e As EventArgs) Handles FrameAcciones.Enter

    End Sub
End Class
