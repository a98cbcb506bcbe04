Imports System.Data.SqlClient

'The connection to the database and the look-ups that many screens share.
Public Module Conexiones

    Private cnnServer As SqlConnection

    'The database named in My.Settings.
    Private Function CadenaConexion() As String
        Dim Cadena As New SqlConnectionStringBuilder
        Cadena.DataSource = My.Settings.Servidor & "," & My.Settings.Puerto
        Cadena.InitialCatalog = My.Settings.BaseDatos
        Cadena.UserID = My.Settings.Usuario
        Cadena.Password = My.Settings.Password
        Cadena.MultipleActiveResultSets = True
        Return Cadena.ConnectionString
    End Function

    'The open connection of the program, made from My.Settings. A caller that disposed it gets a new one.
    Public Function Glb_cnnServer() As SqlConnection
        If cnnServer Is Nothing OrElse cnnServer.State <> ConnectionState.Open Then
            cnnServer = New SqlConnection(CadenaConexion())
            cnnServer.Open()
        End If
        Return cnnServer
    End Function

    'Adds each pair of Pares to the command, a name and its value (Nothing goes as NULL).
    Private Sub AgregaParametros(ByVal Cmd As SqlCommand, ByVal Pares() As Object)
        For i As Integer = 0 To Pares.Length - 2 Step 2
            Cmd.Parameters.AddWithValue(Pares(i), If(Pares(i + 1), DBNull.Value))
        Next
    End Sub

    'The rows the command returns, with its parameters from Pares.
    Private Function LlenaTabla(ByVal Cmd As SqlCommand, ByVal Pares() As Object) As DataTable
        Dim Tabla As New DataTable
        AgregaParametros(Cmd, Pares)
        Using Adaptador As New SqlDataAdapter(Cmd)
            Adaptador.Fill(Tabla)
        End Using
        Return Tabla
    End Function

    'Fills a DataTable with the rows of a query; each pair in Parametros is a name and its value.
    Public Function TraeTabla(ByVal Sql As String, ByVal ParamArray Parametros() As Object) As DataTable
        Return LlenaTabla(New SqlCommand(Sql, Glb_cnnServer), Parametros)
    End Function

    Public Sub Carga_dtEmpresas()
        Glb_dtEmpresas = TraeTabla("Select id_empresa, nombre, rfc, cve_tipoempresa From Empresas Where estatus = 1 Order By id_empresa")
    End Sub

    Public Sub Carga_dtSucursales()
        Glb_dtSucursales = TraeTabla("Select id_empresa, id_sucursal, nombre, tipo From Sucursales Where estatus = 1 Order By id_empresa, id_sucursal")
    End Sub

    'Loads the company's name, RFC and type into the globals; False when the company does not exist.
    Public Function DatosEmpresa(ByVal Empresa As String) As Boolean
        For Each Fila As DataRow In Glb_dtEmpresas.Rows
            If Trim(Fila("id_empresa")) = Trim(Empresa) Then
                GLb_NombreEmpresa = Trim(Fila("nombre"))
                Glb_Rfc_Empresa = Trim(Fila("rfc"))
                Glb_CveTipoEmpresa = Trim(Fila("cve_tipoempresa") & "")
                Return True
            End If
        Next
        Return False
    End Function

    Public Sub pubRellenarCboEmpresas(ByVal Combo As ComboBox, ByVal Todas As Boolean)
        Combo.Items.Clear()
        If Todas Then Combo.Items.Add("TODAS")
        For Each Fila As DataRow In TraeTabla("Select id_empresa From Empresas Where estatus = 1 Order By id_empresa").Rows
            Combo.Items.Add(Trim(Fila("id_empresa")))
        Next
        If Combo.Items.Count > 0 Then Combo.SelectedIndex = Math.Max(Combo.Items.IndexOf(Glb_Id_Empresa), 0)
    End Sub

    'Font of the grids (called where the side menu is coloured).
    Public Sub pubColorButtonsBackColorMenu()
        Glb_TipoLetraGrid = "Arial"
        Glb_TamLetraGrid = 8.25
    End Sub

    'Report folder of the company: GlbRutaAccesoReportes\<company> when it exists, else the common folder.
    Public Sub GlbPrefijoReporte()
        GlbRutaAccesoReportes = My.Settings.RutaReportes
        If IO.Directory.Exists(IO.Path.Combine(My.Settings.RutaReportes, Glb_Id_Empresa)) Then
            GlbRutaAccesoReportes = IO.Path.Combine(My.Settings.RutaReportes, Glb_Id_Empresa)
        End If
    End Sub

    'Opens, as a child of the main window, the screen whose Name the menu button carries.
    Public Sub lF_oFormulario(ByVal Forma As String)
        For Each Hijo As Form In MdiPrincipal.MdiChildren
            If String.Equals(Hijo.GetType().Name, Forma, StringComparison.OrdinalIgnoreCase) Then
                Hijo.Activate()
                Exit Sub
            End If
        Next
        Dim Tipo As Type = Reflection.Assembly.GetExecutingAssembly().GetType("elraVia." & Forma, False, True)
        If Tipo Is Nothing Then
            MsgBox("La pantalla '" & Forma & "' no existe en esta versión.", MsgBoxStyle.Exclamation, "Menú")
            Exit Sub
        End If
        Dim Pantalla As Form = CType(Activator.CreateInstance(Tipo), Form)
        Pantalla.MdiParent = MdiPrincipal
        Pantalla.Show()
    End Sub

End Module
