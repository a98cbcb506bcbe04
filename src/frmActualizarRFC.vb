''' <summary>
''' Shows a supplier's RFC and email by supplier code and writes edited values back to the
''' Proveedores table over the shared Glb_cnnServer connection. The code is typed in, or picked in
''' frmSelProveedor, which hands it back through Glb_Proveedor. DatosProveedor then fills the name,
''' RFC and email boxes, and txtCurp carries the Email column. Accept asks for confirmation, then
''' runs ActualizaRFC; on success the fields are cleared for the next supplier, and on failure the
''' form closes.
''' </summary>
Public Class frmActualizarRFC

#Region "RUTINAS Y FUNCIONES GENERALES"

    Private Sub Reset()
        Me.txtCodProveedor.Text = ""
        Me.txtNomProveedor.Text = ""
        Me.txtCurp.Text = ""
        Me.txtRFC.Text = ""
    End Sub

    Private Sub cmdBuscaProv_Click()
        On Error Resume Next
        frmSelProveedor.ShowDialog()
        Me.txtCodProveedor.Text = Glb_Proveedor
        Me.txtNomProveedor.Text = " " & Trim$(TraeProveedor(Trim$(Me.txtCodProveedor.Text), "", "PROVEEDOR"))
    End Sub


    ''' <summary>
    ''' Builds a parameterized UPDATE from the text boxes, trimmed and uppercased, email included,
    ''' and returns True once ExecuteNonQuery finishes. Any exception jumps to ErrorTrap, which
    ''' returns False after showing the error message.
    ''' </summary>
    Private Function ActualizaRFC(ByVal Proveedor As String) As Boolean
        On Error GoTo ErrorTrap
        Dim StrSql As String = ""

        StrSql = " Update Proveedores"
        StrSql = StrSql & " Set RFC = @RFC,"
        StrSql = StrSql & " Email = @Email"
        StrSql = StrSql & " Where Proveedor = @Proveedor"

        Dim Sqlx As SqlClient.SqlCommand
        Sqlx = New SqlClient.SqlCommand(StrSql, Glb_cnnServer)
        Sqlx.Parameters.AddWithValue("@RFC", UCase$(Trim$(Me.txtRFC.Text)))
        Sqlx.Parameters.AddWithValue("@Email", UCase$(Trim$(Me.txtCurp.Text)))
        Sqlx.Parameters.AddWithValue("@Proveedor", UCase$(Trim$(Me.txtCodProveedor.Text)))
        Sqlx.ExecuteNonQuery()
        ' Returning here keeps the success path out of ErrorTrap.
        Return True
ErrorTrap:
        ActualizaRFC = False
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error (ActualizaRFC)")
    End Function

    Private Sub txtCodProveedor_GotFocus() Handles txtCodProveedor.GotFocus
        With Me.txtCodProveedor
            ' Selecting the whole code on focus lets a new code typed in replace the old one.
            .SelectionStart = 0
            .SelectionLength = Len(.Text)
        End With
    End Sub

    ''' <summary>
    ''' Returns the supplier name, or "NO LOCALIZADO" when no row matches or the query fails. It
    ''' also writes Email and RFC into txtCurp and txtRFC, so callers get all three fields from one
    ''' call.
    ''' </summary>
    Private Function DatosProveedor(ByVal Num As Long) As String
        On Error GoTo ErrorTrap
        Dim SQLX As SqlClient.SqlCommand
        Dim EXEX As SqlClient.SqlDataReader
        Dim StrSql$ = ""

        StrSql = StrSql + " Select    "
        StrSql = StrSql + " Nombre,   "
        StrSql = StrSql + " Rfc,      "
        StrSql = StrSql + " Email     "
        StrSql = StrSql + " From Proveedores "
        StrSql = StrSql + " Where Proveedor ='" & UCase$(Num) & "'"

        SQLX = New SqlClient.SqlCommand(StrSql, Glb_cnnServer)
        EXEX = SQLX.ExecuteReader

        ' Set before reading so that an empty result still returns the not-found text.
        DatosProveedor = "NO LOCALIZADO"

        If EXEX.HasRows = True Then
            ' If several rows match, each one overwrites the fields and the last row read wins.
            Do While EXEX.Read
                DatosProveedor = Trim$(EXEX.Item("Nombre"))
                Me.txtCurp.Text = Trim$(EXEX.Item("Email"))
                Me.txtRFC.Text = Trim$(EXEX.Item("RFC"))

            Loop
        End If

        EXEX.Close()
        EXEX = Nothing
        Exit Function
ErrorTrap:
        DatosProveedor = "NO LOCALIZADO"
        ' The reader is still Nothing when the failure happens before ExecuteReader returns.
        If Not EXEX Is Nothing Then EXEX.Close()
        EXEX = Nothing
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( DatosProveedor )")
    End Function

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        If MsgBox("Deseas Actualizar El RFC?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = MsgBoxResult.Yes Then
            If ActualizaRFC(Me.txtCodProveedor.Text) Then
                MsgBox("El RFC de Proveedor Se Modifico Correctamente", MsgBoxStyle.Information, "Cambio Realizado")
                Reset()
                Me.txtCodProveedor.Focus()
            Else
                MsgBox("Ocurrio un Error al Modificar el RFC del Proveedor", MsgBoxStyle.Critical, "Cambio no Realizado")
                Close()
            End If
        End If
    End Sub

    Private Sub txtCodProveedor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodProveedor.LostFocus
        On Error Resume Next
        ' A code that is not numeric, such as "AB12", clears the code and name but leaves the RFC
        ' and email boxes as they were.
        If IsNumeric(Me.txtCodProveedor.Text) = False Then
            Me.txtCodProveedor.Text = ""
            Me.txtNomProveedor.Text = ""
            Exit Sub
        End If
        Me.txtNomProveedor.Text = DatosProveedor(Trim$(Me.txtCodProveedor.Text))
    End Sub

    Private Sub CmdBuscaProvConsulta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscaProvConsulta.Click
        On Error Resume Next
        frmSelProveedor.ShowDialog()
        Me.txtCodProveedor.Text = Glb_Proveedor
        ' The name is stored with a leading space, unlike the LostFocus path.
        Me.txtNomProveedor.Text = " " & DatosProveedor(Trim$(Me.txtCodProveedor.Text))
    End Sub

    Private Sub CmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancelar.Click
        Me.txtCodProveedor.Text = ""
        Me.txtCurp.Text = ""
        Me.txtRFC.Text = ""
        Me.txtNomProveedor.Text = ""
        Me.Close()
    End Sub

#End Region

End Class
