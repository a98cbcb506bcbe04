Imports System.Data.SqlClient
Imports OfficeOpenXml

'Look-ups, combo fillers, text helpers and the Excel export that many screens share.
Partial Public Module Conexiones

    'What the name look-ups answer for a code that is not in the catalog: the entry screens look
    'for "NO EXISTE" (any case) in the account name, the SAT screens for "***CUENTA NO EXISTE***".
    Private Const CuentaNoExiste As String = "No Existe"
    Private Const CuentaSATNoExiste As String = "***Cuenta No Existe***"

    '##### Consultas en una conexion propia #####

    'Look-ups run on a connection of their own: the screens call them while a reader is still open
    'or a transaction is pending on Glb_cnnServer.
    Friend Function ConsultaAparte(ByVal Sql As String, ByVal ParamArray Parametros() As Object) As DataTable
        Using Cnn As New SqlConnection(CadenaConexion())
            Cnn.Open()
            Return LlenaTabla(New SqlCommand(Sql, Cnn), Parametros)
        End Using
    End Function

    'First column of the first row, or Nothing when the query returns no row.
    Friend Function EscalarAparte(ByVal Sql As String, ByVal ParamArray Parametros() As Object) As Object
        Dim Tabla As DataTable = ConsultaAparte(Sql, Parametros)
        If Tabla.Rows.Count = 0 OrElse IsDBNull(Tabla.Rows(0)(0)) Then Return Nothing
        Return Tabla.Rows(0)(0)
    End Function

    Friend Function ContarAparte(ByVal Sql As String, ByVal ParamArray Parametros() As Object) As Integer
        Return CInt(Valor(EscalarAparte(Sql, Parametros)))
    End Function

    '##### Combos #####

    'Binds the combo to a table whose first column is the value and DisplayMember the text shown;
    'Todos (when given) is a first row whose value is "0".
    Private Sub LlenaCombo(ByVal Combo As ComboBox, ByVal Tabla As DataTable, ByVal Muestra As String, ByVal Todos As String)
        If Todos <> "" Then
            Dim Fila As DataRow = Tabla.NewRow
            For Each Columna As DataColumn In Tabla.Columns
                Fila(Columna) = Todos
            Next
            Fila(0) = "0"
            Tabla.Rows.InsertAt(Fila, 0)
        End If
        Combo.DataSource = Nothing
        Combo.Items.Clear()
        Combo.ValueMember = Tabla.Columns(0).ColumnName
        Combo.DisplayMember = Muestra
        Combo.DataSource = Tabla
    End Sub

    'Branches of the company in use, by id; Tipo (e.g. CONTABILIDAD) keeps only that kind of branch.
    Public Sub pubRellenarCboSucursales(ByVal Combo As ComboBox, ByVal Todas As Boolean, Optional ByVal Tipo As String = "")
        Dim Tabla As DataTable = ConsultaAparte("Select id_sucursal As valor, id_sucursal As texto From Sucursales Where id_empresa = @Empresa And estatus = 1 And (@Tipo = '' Or tipo = @Tipo) Order By id_sucursal",
                                          "@Empresa", Trim(Glb_Id_Empresa), "@Tipo", Trim(Tipo))
        LlenaCombo(Combo, Tabla, "texto", If(Todas, "TODAS", ""))
    End Sub

    'Journal-entry series of the company; Seleccion is selected again when it is still listed.
    Public Sub pubRellenarCboSeries(ByVal Combo As ComboBox, ByVal Empresa As String, ByVal Todas As Boolean, Optional ByVal Seleccion As String = "")
        Combo.DataSource = Nothing
        Combo.Items.Clear()
        If Todas Then Combo.Items.Add("TODAS")
        For Each Fila As DataRow In ConsultaAparte("Select Distinct serie From Series Where id_empresa = @Empresa Order By serie", "@Empresa", Trim(Empresa)).Rows
            Combo.Items.Add(Trim(Fila("serie")))
        Next
        If Trim(Seleccion) <> "" AndAlso Combo.Items.Contains(Trim(Seleccion)) Then Combo.Text = Trim(Seleccion)
    End Sub

    'Accounting-assignment groups (AfContable) of the company.
    Public Sub pubRellenarCboAfContable(ByVal Combo As ComboBox, ByVal Empresa As String, ByVal Todos As Boolean)
        Combo.DataSource = Nothing
        Combo.Items.Clear()
        If Todos Then Combo.Items.Add("TODOS")
        For Each Fila As DataRow In ConsultaAparte("Select Distinct afcontable From AfContable Where id_empresa = @Empresa Order By afcontable", "@Empresa", Trim(Empresa)).Rows
            Combo.Items.Add(Trim(Fila("afcontable")))
        Next
    End Sub

    'The modules whose periods are closed (Cierre_Procesos.sistema).
    Public Sub pubRellenarCboModulo(ByVal Combo As ComboBox, ByVal Todos As Boolean)
        Dim Tabla As New DataTable
        Tabla.Columns.Add("valor")
        Tabla.Columns.Add("texto")
        For Each Modulo As String In {"CONTABILIDAD", "ALMACEN", "CLIENTES", "PROVEEDORES", "GASTOS"}
            Tabla.Rows.Add(Modulo, Modulo)
        Next
        LlenaCombo(Combo, Tabla, "texto", If(Todos, "TODOS", ""))
    End Sub

    'Active users; the value is the user id and Campo (Usuario or Nombre) the text shown.
    Public Sub CargaUsuarios(ByVal Combo As ComboBox, ByVal Todos As Boolean, Optional ByVal Campo As String = "Usuario")
        Dim Tabla As New DataTable
        Tabla.Columns.Add("Valor")
        Tabla.Columns.Add("Usuario")
        Tabla.Columns.Add("Nombre")
        For Each Fila As DataRow In ConsultaAparte("Select usuario, nombre From Gob_Usuarios Where estatus = 1 Order By usuario").Rows
            Tabla.Rows.Add(Trim(Fila("usuario")), Trim(Fila("usuario")), Trim(Fila("nombre")))
        Next
        LlenaCombo(Combo, Tabla, If(String.Equals(Campo, "Nombre", StringComparison.OrdinalIgnoreCase), "Nombre", "Usuario"), If(Todos, "TODOS", ""))
    End Sub

    Public Sub pubRellenarCboUsuarios(ByVal Combo As ComboBox, ByVal Todos As Boolean)
        CargaUsuarios(Combo, Todos, "Usuario")
    End Sub

    '##### Busquedas #####

    Public Function TraeNomCuentaCtb(ByVal Empresa As String, ByVal Cuenta As String) As String
        If Trim(Cuenta) = "" Then Return ""
        Dim Nombre As Object = EscalarAparte("Select nombre From CuentasCtb Where id_empresa = @Empresa And id_cuentactb = @Cuenta", "@Empresa", Trim(Empresa), "@Cuenta", Trim(Cuenta))
        Return If(Nombre Is Nothing, CuentaNoExiste, Trim(Nombre))
    End Function

    'Name of a code of the SAT grouping catalog (CuentasCtbSAT).
    Public Function TraeNomCuentaCtbSAT(ByVal Codigo As Object) As String
        If IsDBNull(Codigo) OrElse Trim(Codigo & "") = "" Then Return ""
        Dim Nombre As Object = EscalarAparte("Select nombre From CuentasCtbSAT Where cuenta = @Cuenta", "@Cuenta", Trim(Codigo))
        Return If(Nombre Is Nothing, CuentaSATNoExiste, Trim(Nombre))
    End Function

    Public Function TraerNombreEmpresa(ByVal Empresa As String) As String
        Return Trim(EscalarAparte("Select nombre From Empresas Where id_empresa = @Empresa", "@Empresa", Trim(Empresa)) & "")
    End Function

    'Supplier name by code (or RFC typed in the code box), or by RFC; NO LOCALIZADO when none matches.
    'Tipo names the catalog; the callers only ask for PROVEEDOR.
    Public Function TraeProveedor(ByVal Proveedor As String, ByVal Rfc As String, ByVal Tipo As String) As String
        If Trim(Proveedor) = "" And Trim(Rfc) = "" Then Return ""
        Dim Nombre As Object
        If Trim(Proveedor) <> "" Then
            Nombre = EscalarAparte("Select nombre From Proveedores Where proveedor = @Clave Or rfc = @Clave Order By proveedor", "@Clave", UCase(Trim(Proveedor)))
        Else
            Nombre = EscalarAparte("Select nombre From Proveedores Where rfc = @Rfc Order By proveedor", "@Rfc", UCase(Trim(Rfc)))
        End If
        Return If(Nombre Is Nothing, "NO LOCALIZADO", Trim(Nombre))
    End Function

    'The Existe* look-ups return how many rows match (0 = none).
    Public Function ExisteSucursal(ByVal Empresa As String, ByVal Sucursal As String) As Integer
        Return ContarAparte("Select Count(*) From Sucursales Where id_empresa = @Empresa And id_sucursal = @Sucursal", "@Empresa", Trim(Empresa), "@Sucursal", Trim(Sucursal))
    End Function

    Public Function ExisteSeriePolizas(ByVal Empresa As String, ByVal Serie As String) As Integer
        Return ContarAparte("Select Count(*) From Series Where id_empresa = @Empresa And serie = @Serie", "@Empresa", Trim(Empresa), "@Serie", Trim(Serie))
    End Function

    Public Function ExisteEmpresa(ByVal Empresa As String) As Integer
        Return ContarAparte("Select Count(*) From Empresas Where id_empresa = @Empresa", "@Empresa", Trim(Empresa))
    End Function

    Public Function ExisteCuentaCtb(ByVal Empresa As String, ByVal CuentaCtb As String) As Integer
        Return ContarAparte("Select Count(*) From CuentasCtb Where id_empresa = @Empresa And id_cuentactb = @Cuenta", "@Empresa", Trim(Empresa), "@Cuenta", Trim(CuentaCtb))
    End Function

    Public Function ExisteCuentaCtbSAT(ByVal Codigo As String) As Integer
        Return ContarAparte("Select Count(*) From CuentasCtbSAT Where cuenta = @Cuenta", "@Cuenta", Trim(Codigo))
    End Function

    Public Function ExisteProveedor(ByVal Proveedor As String) As Integer
        Return ContarAparte("Select Count(*) From Proveedores Where proveedor = @Proveedor", "@Proveedor", UCase(Trim(Proveedor)))
    End Function

    Public Function ExisteAfeContable(ByVal Empresa As String, ByVal AfContable As String, ByVal Tipo As String) As Integer
        Return ContarAparte("Select Count(*) From AfContable Where id_empresa = @Empresa And afcontable = @AfContable And tipo = @Tipo", "@Empresa", Trim(Empresa), "@AfContable", Trim(AfContable), "@Tipo", Trim(Tipo))
    End Function

    'The stored Afectable flag of the account (SI/NO), empty when the account does not exist.
    Public Function EsAfectableCuentaCtb(ByVal CuentaCtb As String, ByVal Empresa As String) As String
        Return Trim(EscalarAparte("Select afectable From CuentasCtb Where id_empresa = @Empresa And id_cuentactb = @Cuenta", "@Empresa", Trim(Empresa), "@Cuenta", Trim(CuentaCtb)) & "")
    End Function

    'Whether the account should be postable: it is when no account of the company hangs from it.
    Public Function pub_CtbAfectable(ByVal Empresa As String, ByVal CuentaCtb As String) As Boolean
        Return TieneSubCuentas(CuentaCtb, Empresa, "") = 0
    End Function

    'Number of accounts below Cuenta (codes that start with "Cuenta.").
    Public Function TieneSubCuentas(ByVal CuentaCtb As String, ByVal Empresa As String, ByVal Nivel As String) As Integer
        Return ContarAparte("Select Count(*) From CuentasCtb Where id_empresa = @Empresa And id_cuentactb Like @Patron", "@Empresa", Trim(Empresa), "@Patron", Trim(CuentaCtb) & ".%")
    End Function

    'Number of entry lines, captured or posted, that use the account (0 = it may be deleted).
    Public Function CuentaContableSePuedeEliminar(ByVal Empresa As String, ByVal CuentaCtb As String) As Integer
        Return ContarAparte("Select (Select Count(*) From PolizasDet Where id_empresa = @Empresa And id_cuentactb = @Cuenta) + (Select Count(*) From PolizasCapturaDet Where id_empresa = @Empresa And id_cuentactb = @Cuenta)",
                      "@Empresa", Trim(Empresa), "@Cuenta", Trim(CuentaCtb))
    End Function

    'Number of entry lines, captured or posted, of the branch (0 = it may be deleted).
    Public Function SucursalSePuedeEliminar(ByVal Empresa As String, ByVal Sucursal As String) As Integer
        Return ContarAparte("Select (Select Count(*) From PolizasDet Where id_empresa = @Empresa And id_sucursal = @Sucursal) + (Select Count(*) From PolizasCapturaDet Where id_empresa = @Empresa And id_sucursal = @Sucursal)",
                      "@Empresa", Trim(Empresa & ""), "@Sucursal", Trim(Sucursal & ""))
    End Function

    'Whether the user holds the named permission (Gob_Usuarios_Permisos).
    Public Function ChecaPermisoDeUsuario(ByVal Usuario As String, ByVal Permiso As String) As Boolean
        Return ContarAparte("Select Count(*) From Gob_Usuarios_Permisos Where usuario = @Usuario And permiso = @Permiso", "@Usuario", Trim(Usuario), "@Permiso", Trim(Permiso)) > 0
    End Function

    'Report layout that the user chose for the invoices (RECIBIDOS/EMITIDOS) of an RFC; "" = default.
    Public Function DameFormatoReporteEmpresaUsuario(ByVal Usuario As String, ByVal Tipo As String, ByVal Rfc As String) As String
        Return Trim(EscalarAparte("Select reporte From Gob_FormatosReporte Where usuario = @Usuario And tipo = @Tipo And rfc = @Rfc", "@Usuario", Trim(Usuario), "@Tipo", Trim(Tipo), "@Rfc", Trim(Rfc)) & "")
    End Function

    '##### Catalogo de cuentas, centros de costo, series #####

    Public Function InsertaCentroCostoConta(ByVal Empresa As String, ByVal Tipo As String, ByVal CentroCosto As String, ByVal Nombre As String) As Boolean
        Try
            Dim Cmd As New SqlCommand("Insert Into CentrosCostoConta (id_empresa, tipo_costo, id_ccosto, nombre, fum, id_usuario) Values (@Empresa, @Tipo, @CentroCosto, @Nombre, @Fum, @Usuario)", Glb_cnnServer)
            Cmd.Parameters.AddWithValue("@Empresa", Trim(Empresa))
            Cmd.Parameters.AddWithValue("@Tipo", Trim(Tipo))
            Cmd.Parameters.AddWithValue("@CentroCosto", Trim(CentroCosto))
            Cmd.Parameters.AddWithValue("@Nombre", Trim(Nombre))
            Cmd.Parameters.AddWithValue("@Fum", Date.Now)
            Cmd.Parameters.AddWithValue("@Usuario", Trim(Glb_Usuario))
            Cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error ( InsertaCentroCostoConta )")
            Return False
        End Try
    End Function

    'Cost-centre types in use by the company.
    Public Sub CargaTiposCentrosCosto(ByVal Combo As ComboBox, ByVal Todos As Boolean)
        Combo.DataSource = Nothing
        Combo.Items.Clear()
        If Todos Then Combo.Items.Add("TODOS")
        For Each Fila As DataRow In ConsultaAparte("Select Distinct tipo_costo From CentrosCostoConta Where id_empresa = @Empresa Order By tipo_costo", "@Empresa", Trim(Glb_Id_Empresa)).Rows
            Combo.Items.Add(Trim(Fila("tipo_costo")))
        Next
    End Sub

    'Warehouse divisions, departments and families (alm. schema); value "0" is TODAS.
    Public Sub CargaDivisiones(ByVal Combo As ComboBox, ByVal Todas As Boolean)
        LlenaCombo(Combo, ConsultaAparte("Select division As valor, nombre As texto From alm.Divisiones Order By division"), "texto", If(Todas, "TODAS", ""))
    End Sub

    Public Sub CargaDepartamentos(ByVal Combo As ComboBox, ByVal Division As Object, ByVal Todos As Boolean)
        Dim Div As String = If(Division Is Nothing OrElse Trim(Division & "") = "0", "", Trim(Division & ""))
        LlenaCombo(Combo, ConsultaAparte("Select depto As valor, nombre As texto From alm.Departamentos Where (@Division = '' Or division = @Division) Order By depto", "@Division", Div), "texto", If(Todos, "TODOS", ""))
    End Sub

    Public Sub CargaFamilias(ByVal Combo As ComboBox, ByVal Division As Object, ByVal Depto As Object, ByVal Todas As Boolean)
        Dim Div As String = If(Division Is Nothing OrElse Trim(Division & "") = "0", "", Trim(Division & ""))
        Dim Dep As String = If(Depto Is Nothing OrElse Trim(Depto & "") = "0", "", Trim(Depto & ""))
        LlenaCombo(Combo, ConsultaAparte("Select familia As valor, nombre As texto From alm.Familias Where (@Division = '' Or division = @Division) And (@Depto = '' Or depto = @Depto) Order By familia",
                                   "@Division", Div, "@Depto", Dep), "texto", If(Todas, "TODAS", ""))
    End Sub

    'Series of the company in use, through the procedure; "0" means any branch / any status.
    Public Function CONTA_SP_MUESTRA_SERIES(ByVal Sucursal As String, ByVal Estatus As String, ByVal Filtro As String) As SqlDataReader
        Dim Cmd As New SqlCommand("CONTA_SP_MUESTRA_SERIES", Glb_cnnServer)
        Cmd.CommandType = CommandType.StoredProcedure
        Cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Glb_Id_Empresa))
        Cmd.Parameters.AddWithValue("@Id_Sucursal", Trim(Sucursal))
        Cmd.Parameters.AddWithValue("@Estatus", Trim(Estatus))
        Cmd.Parameters.AddWithValue("@Filtro", Trim(Filtro))
        Return Cmd.ExecuteReader
    End Function

    'New validity dates for each series of the table, all or none; 0 when every series was updated.
    Public Function CONTA_SP_EDITA_VIGENCIA_SERIES(ByVal Series As DataTable) As Integer
        Dim Transa As SqlTransaction = Glb_cnnServer.BeginTransaction
        Try
            For Each Fila As DataRow In Series.Rows
                Dim Cmd As New SqlCommand("CONTA_SP_EDITA_VIGENCIA_SERIES", Glb_cnnServer, Transa)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Fila("id_empresa")))
                Cmd.Parameters.AddWithValue("@Id_Sucursal", Trim(Fila("id_sucursal") & ""))
                Cmd.Parameters.AddWithValue("@Serie", Trim(Fila("serie")))
                Cmd.Parameters.AddWithValue("@FechaInicio", CDate(Fila("FechaInicio")))
                Cmd.Parameters.AddWithValue("@FechaFin", CDate(Fila("FechaFin")))
                Cmd.Parameters.AddWithValue("@Id_Usuario", Trim(Fila("id_Usuario")))
                Cmd.ExecuteNonQuery()
            Next
            Transa.Commit()
            Return 0
        Catch ex As Exception
            Transa.Rollback()
            Return 1
        End Try
    End Function

    'SAT grouping code of one account, inside the screen's transaction; a failure clears ActualizaCodigoSATTodos.
    Public Sub ActualizaCodigoSATCuentaCTtb(ByVal Empresa As String, ByVal CuentaCtb As String, ByVal CodigoSAT As String, ByVal Nivel As String, ByVal Transa As SqlTransaction)
        Try
            Dim Cmd As New SqlCommand("Update CuentasCtb Set codigosat = @CodigoSAT Where id_empresa = @Empresa And id_cuentactb = @Cuenta", Transa.Connection, Transa)
            Cmd.Parameters.AddWithValue("@CodigoSAT", Trim(CodigoSAT))
            Cmd.Parameters.AddWithValue("@Empresa", Trim(Empresa))
            Cmd.Parameters.AddWithValue("@Cuenta", Trim(CuentaCtb))
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            ActualizaCodigoSATTodos = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error ( ActualizaCodigoSATCuentaCTtb )")
        End Try
    End Sub

    'Empties the SAT grouping catalog in the transaction that imports the new one.
    Public Sub EliminaCatalogoSatAnterior(ByVal Transa As SqlTransaction)
        Dim Cmd As New SqlCommand("Delete From CuentasCtbSAT", Glb_cnnServer, Transa)
        Cmd.ExecuteNonQuery()
    End Sub

    '##### Polizas #####

    'Key of a journal entry: company, branch, date (yyyyMMdd), series and six-digit number.
    Public Function FormaPoliza(ByVal Empresa As String, ByVal Sucursal As String, ByVal Fecha As String, ByVal Serie As String, ByVal Numero As String, ByVal Transa As SqlTransaction) As String
        Return Trim(Empresa) & Trim(Sucursal) & Trim(Fecha) & Trim(Serie) & Format(Val(Numero), "000000")
    End Function

    'The key as people read it: "<serie>-<numero> del dd/MM/yyyy" (keys of a two-character company).
    Public Function sPoliza(ByVal Poliza As String) As String
        Dim P As String = Trim(Poliza & "")
        If Len(P) < 17 Then Return P
        Return Mid(P, 11, Len(P) - 16) & "-" & Right(P, 6) & " del " & Mid(P, 9, 2) & "/" & Mid(P, 7, 2) & "/" & Mid(P, 3, 4)
    End Function

    'Updates Tabla with the Set clause Campos where Condicion holds, inside the caller's transaction;
    'returns the rows changed (-1 after an error, shown when MuestraError).
    Public Function Modifica_TablaOFI(ByVal Tabla As String, ByVal Campos As String, ByVal Condicion As String, ByVal Transa As SqlTransaction, Optional ByVal MuestraError As Boolean = True) As Integer
        Try
            Dim Cmd As New SqlCommand("Update " & Tabla & " Set " & Campos & " Where " & Condicion, Transa.Connection, Transa)
            Return Cmd.ExecuteNonQuery()
        Catch ex As Exception
            If MuestraError Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Error ( Modifica_TablaOFI )")
            Return -1
        End Try
    End Function

    '##### Fechas y texto #####

    Private ReadOnly Meses() As String = {"Enero", "Febrero", "Marzo", "Abril", "Mayo", "Junio", "Julio", "Agosto", "Septiembre", "Octubre", "Noviembre", "Diciembre"}

    'Ene … Dic: the suffix of the monthly columns (debe_ene, saldo_dic).
    Public Function pubMesCorto(ByVal Mes As Object) As String
        Return Left(pubMesLargo(Mes), 3)
    End Function

    Public Function pubMesLargo(ByVal Mes As Object) As String
        Dim N As Integer = CInt(Valor(Mes))
        If N < 1 Or N > 12 Then Return ""
        Return Meses(N - 1)
    End Function

    Public Function NombreMes(ByVal Mes As Object) As String
        Return pubMesLargo(Mes)
    End Function

    'Date as text for SQL: option 1 start of the day, 2 end of the day, otherwise the moment itself.
    Public Function Pub_FechayHora_Str(ByVal Fecha As Date, ByVal Opcion As Integer) As String
        Select Case Opcion
            Case 1 : Return Format(Fecha, "yyyy/MM/dd") & " 00:00:00"
            Case 2 : Return Format(Fecha, "yyyy/MM/dd") & " 23:59:59"
            Case Else : Return Format(Fecha, "yyyy/MM/dd HH:mm:ss")
        End Select
    End Function

    'The date to show: option 1 start of the day, 2 end of the day, otherwise the day without time.
    Public Function Pub_Muestra_Fecha(ByVal Fecha As Date, ByVal Opcion As Integer) As Date
        Select Case Opcion
            Case 2 : Return Fecha.Date.AddDays(1).AddSeconds(-1)
            Case Else : Return Fecha.Date
        End Select
    End Function

    'Number as the words of its whole part, in Spanish capitals (the cents are written by the caller).
    Public Function NumeroToLetra(ByVal Numero As Object) As String
        Dim Entero As Decimal = Math.Floor(Math.Abs(CDec(Valor(Numero))))
        If Entero = 0 Then Return "CERO"
        Return Trim(Letras(Entero))
    End Function

    Private Function Letras(ByVal N As Decimal) As String
        Dim Unidades() As String = {"", "UN", "DOS", "TRES", "CUATRO", "CINCO", "SEIS", "SIETE", "OCHO", "NUEVE", "DIEZ",
                                    "ONCE", "DOCE", "TRECE", "CATORCE", "QUINCE", "DIECISEIS", "DIECISIETE", "DIECIOCHO", "DIECINUEVE", "VEINTE",
                                    "VEINTIUN", "VEINTIDOS", "VEINTITRES", "VEINTICUATRO", "VEINTICINCO", "VEINTISEIS", "VEINTISIETE", "VEINTIOCHO", "VEINTINUEVE"}
        Dim Decenas() As String = {"", "", "", "TREINTA", "CUARENTA", "CINCUENTA", "SESENTA", "SETENTA", "OCHENTA", "NOVENTA"}
        Dim Centenas() As String = {"", "CIENTO", "DOSCIENTOS", "TRESCIENTOS", "CUATROCIENTOS", "QUINIENTOS", "SEISCIENTOS", "SETECIENTOS", "OCHOCIENTOS", "NOVECIENTOS"}
        If N >= 1000000 Then
            Dim Millones As Decimal = Math.Floor(N / 1000000)
            Return Trim(If(Millones = 1, "UN MILLON", Trim(Letras(Millones)) & " MILLONES") & " " & Letras(N Mod 1000000))
        ElseIf N >= 1000 Then
            Dim Miles As Decimal = Math.Floor(N / 1000)
            Return Trim(If(Miles = 1, "MIL", Trim(Letras(Miles)) & " MIL") & " " & Letras(N Mod 1000))
        ElseIf N >= 100 Then
            If N = 100 Then Return "CIEN"
            Return Trim(Centenas(CInt(Math.Floor(N / 100))) & " " & Letras(N Mod 100))
        ElseIf N >= 30 Then
            Return Decenas(CInt(Math.Floor(N / 10))) & If(N Mod 10 > 0, " Y " & Unidades(CInt(N Mod 10)), "")
        End If
        Return Unidades(CInt(N))
    End Function

    'Lets only digits, the decimal point and editing keys reach the box.
    Public Sub Solo_Numeros(ByVal e As KeyPressEventArgs)
        If Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "."c) Then e.Handled = True
    End Sub

    'Selects the whole text of a box that gets focus, so typing replaces it.
    Public Sub pubResalta(ByVal Caja As TextBoxBase)
        Caja.SelectionStart = 0
        Caja.SelectionLength = Len(Caja.Text)
    End Sub

    'Numeric value of a field: 0 for Nothing, DBNull or text without a number.
    Public Function Valor(ByVal Dato As Object) As Double
        If Dato Is Nothing OrElse IsDBNull(Dato) Then Return 0
        If IsNumeric(Dato) Then Return CDbl(Dato)
        Return Val(CStr(Dato))
    End Function

    '##### Excel #####

    'The grid's visible columns in the order they are shown.
    Friend Function ColumnasVisibles(ByVal Grid As DataGridView) As List(Of DataGridViewColumn)
        Return Grid.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
    End Function

    'Writes the visible columns and rows of the grid to a new workbook in the temp folder and opens
    'it; returns the file.
    Public Function Exporta_a_Excel(ByVal Grid As DataGridView) As String
        Dim Tabla As New DataTable
        Dim Columnas As List(Of DataGridViewColumn) = ColumnasVisibles(Grid)
        For Each Columna In Columnas
            Tabla.Columns.Add(Tabla.Columns.Count & "", GetType(Object)).Caption = Columna.HeaderText
        Next
        For Each Renglon As DataGridViewRow In Grid.Rows
            If Renglon.IsNewRow OrElse Not Renglon.Visible Then Continue For
            Tabla.Rows.Add(Columnas.Select(Function(c) If(Renglon.Cells(c.Index).Value, DBNull.Value)).ToArray())
        Next
        Dim Forma As Form = Grid.FindForm()
        Return Exporta_a_Excel(Tabla, If(Forma Is Nothing, "Exportacion", Forma.Name))
    End Function

    Public Function Exporta_a_Excel(ByVal Tabla As DataTable, Optional ByVal Nombre As String = "Exportacion") As String
        Dim Carpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), My.Application.Info.ProductName)
        IO.Directory.CreateDirectory(Carpeta)
        Dim Archivo As String = IO.Path.Combine(Carpeta, Nombre & "_" & Format(Date.Now, "yyyyMMdd_HHmmssfff") & ".xlsx")
        Using Paquete As New ExcelPackage()
            Dim Hoja As ExcelWorksheet = Paquete.Workbook.Worksheets.Add(Left(Nombre, 31))
            For c As Integer = 0 To Tabla.Columns.Count - 1
                Hoja.Cells(1, c + 1).Value = Tabla.Columns(c).Caption
                Hoja.Cells(1, c + 1).Style.Font.Bold = True
            Next
            For r As Integer = 0 To Tabla.Rows.Count - 1
                For c As Integer = 0 To Tabla.Columns.Count - 1
                    Dim Dato As Object = Tabla.Rows(r)(c)
                    Hoja.Cells(r + 2, c + 1).Value = If(IsDBNull(Dato), Nothing, Dato)
                Next
            Next
            Paquete.SaveAs(New IO.FileInfo(Archivo))
        End Using
        Try
            Process.Start(Archivo)
        Catch ex As Exception
            'No program to show the workbook: the file stays in the temp folder.
        End Try
        Return Archivo
    End Function

    '##### Caja de espera #####

    'Runs on its own thread while a screen works, until the screen aborts it. The box itself is not drawn
    'from this thread: Mono's Windows Forms has one UI thread, and a second message loop closes the program's forms.
    Public Sub MostrarBoxLoading()
        Try
            Threading.Thread.Sleep(Threading.Timeout.Infinite)
        Catch ex As Threading.ThreadAbortException
        End Try
    End Sub

End Module
