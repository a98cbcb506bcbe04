'Account checks and other shared steps that the screens call as VOficina members.
Partial Public Module VOficina

    'Loads NomCuenta, Afe (postable SI/NO) and Baja (SI/NO) of the account; False when it does not exist.
    Public Function DatosCuentaCtb(ByVal Empresa As String, ByVal CuentaCtb As String) As Boolean
        Dim Tabla As DataTable = ConsultaAparte("Select nombre, afectable, baja From CuentasCtb Where id_empresa = @Empresa And id_cuentactb = @Cuenta",
                                                "@Empresa", Trim(Empresa), "@Cuenta", Trim(CuentaCtb))
        If Tabla.Rows.Count = 0 Then
            NomCuenta = ""
            Afe = ""
            Baja = ""
            Return False
        End If
        NomCuenta = Trim(Tabla.Rows(0)("nombre") & "")
        Afe = Trim(Tabla.Rows(0)("afectable") & "")
        Baja = Trim(Tabla.Rows(0)("baja") & "")
        Return True
    End Function

    'Rows of AfContable_Almacen with that company and division/department/family/article key.
    Public Function ExisteAfeContable_Almacen(ByVal Empresa As String, ByVal Division As String, ByVal Depto As String, ByVal Familia As String, ByVal Articulo As String) As Integer
        Return ContarAparte("Select Count(*) From AfContable_Almacen Where id_empresa = @Empresa And division = @Division And depto = @Depto And familia = @Familia And articulo = @Articulo",
                            "@Empresa", Trim(Empresa), "@Division", Trim(Division), "@Depto", Trim(Depto), "@Familia", Trim(Familia), "@Articulo", Trim(Articulo))
    End Function

    'Codes held by the SAT grouping catalog.
    Public Function NumeroCuentasCatalogoSAT() As Integer
        Return ContarAparte("Select Count(*) From CuentasCtbSAT")
    End Function

    'The report file is in the reports folder and is not older than the copy at the reports source.
    Public Function ChecarVersionReporte(ByVal Reporte As String) As Boolean
        Dim Local As String = IO.Path.Combine(GlbRutaAccesoReportes, Trim(Reporte))
        If Trim(Reporte) = "" OrElse Not IO.File.Exists(Local) Then Return False
        Dim Origen As String = IO.Path.Combine(My.Settings.RutaReportesOrigen, Trim(Reporte))
        Return Not IO.File.Exists(Origen) OrElse IO.File.GetLastWriteTime(Origen) <= IO.File.GetLastWriteTime(Local)
    End Function

    'Lets pending window messages run.
    Public Sub DoEvents()
        Application.DoEvents()
    End Sub

End Module
