Imports System.Data.SqlClient

'The look-ups and stored procedures of the reports (REPORTES): ledger, warehouse-vs-journal check,
'accumulated debits/credits of summary accounts and the regeneration of CtbSaldos.
Partial Module Conexiones

    'A connection of its own for each report reader: the screens keep reading (or never close) the
    'reader while they send other commands through Glb_cnnServer, which allows one open reader.
    Private Function ConexionReporte() As SqlConnection
        Dim Cnn As New SqlConnection(CadenaConexion())
        Cnn.Open()
        Return Cnn
    End Function

    'Runs a stored procedure on its own connection; the connection closes with the reader.
    Private Function LeeProcedimiento(ByVal Nombre As String, ByVal ParamArray Parametros() As Object) As SqlDataReader
        Dim Cmd As New SqlCommand(Nombre, ConexionReporte())
        Cmd.CommandType = CommandType.StoredProcedure
        Cmd.CommandTimeout = 600
        AgregaParametros(Cmd, Parametros)
        Return Cmd.ExecuteReader(CommandBehavior.CloseConnection)
    End Function

    'Ledger of the accounts CuentaIni..CuentaFin between two dates ("yyyy/MM/dd"): per account an
    'opening row (orden 0), its entry lines with running balance (orden 1) and a total row (orden 2).
    Public Function CONTA_SP_AUX_CONTABLE(ByVal Empresa As String, ByVal Sucursal As String, ByVal FechaIni As String, ByVal FechaFin As String, ByVal CuentaIni As String, ByVal CuentaFin As String) As SqlDataReader
        Return LeeProcedimiento("CONTA_SP_AUX_CONTABLE", "@Id_Empresa", Trim(Empresa), "@Id_Sucursal", Trim(Sucursal),
                                "@FechaIni", CDate(FechaIni), "@FechaFin", CDate(FechaFin),
                                "@CuentaIni", Trim(CuentaIni), "@CuentaFin", Trim(CuentaFin))
    End Function

    'Warehouse against journal, totals per branch and series (Tipo 1: also per branch's series detail).
    'Sucursal "0" is every branch; a blank Articulo is every article.
    Public Function CONTA_SP_COMPULSA_CTA_ALM_DET(ByVal Sucursal As String, ByVal Articulo As String, ByVal FechaIni As String, ByVal FechaFin As String, ByVal Tipo As Integer) As SqlDataReader
        Return LeeProcedimiento("CONTA_SP_COMPULSA_CTA_ALM_DET", "@Id_Empresa", Trim(Glb_Id_Empresa), "@Id_Sucursal", Trim(Sucursal),
                                "@Articulo", Trim(Articulo), "@FechaIni", CDate(FechaIni), "@FechaFin", CDate(FechaFin), "@Tipo", Tipo)
    End Function

    'Warehouse against journal, one row per movement line with the entry line that posted it.
    Public Function CONTA_SP_COMPULSA_CTA_ALM_DET_1(ByVal Sucursal As String, ByVal Articulo As String, ByVal FechaIni As String, ByVal FechaFin As String) As SqlDataReader
        Return LeeProcedimiento("CONTA_SP_COMPULSA_CTA_ALM_DET_1", "@Id_Empresa", Trim(Glb_Id_Empresa), "@Id_Sucursal", Trim(Sucursal),
                                "@Articulo", Trim(Articulo), "@FechaIni", CDate(FechaIni), "@FechaFin", CDate(FechaFin))
    End Function

    'Debits ("DEBE") or credits ("HABER") posted between two dates to the postable accounts under a
    'summary account (its code as prefix, up to CuentaFinal); a blank branch is every branch.
    Public Function DebeOHaberAcumulado(ByVal Empresa As String, ByVal Sucursal As String, ByVal Cuenta As String, ByVal CuentaFinal As String, ByVal FechaIni As String, ByVal FechaFin As String, ByVal Nivel As Integer, ByVal DebeOHaber As String) As Decimal
        Dim Sql As String = " Select Coalesce(Sum(" & If(UCase(Trim(DebeOHaber)) = "DEBE", "PD.Debe", "PD.Haber") & "), 0) From PolizasDet PD " &
                            " Where PD.id_empresa = @Empresa And PD.id_cuentactb Like @Prefijo And PD.id_cuentactb <= @CuentaFinal " &
                            " And PD.Fecha >= @FechaIni And PD.Fecha < @FechaSig"
        If Trim(Sucursal) <> "" And UCase(Trim(Sucursal)) <> "TODAS" And UCase(Trim(Sucursal)) <> "TODOS" Then Sql &= " And PD.id_sucursal = @Sucursal"
        Using Cnn As SqlConnection = ConexionReporte()
            Dim Cmd As New SqlCommand(Sql, Cnn)
            Cmd.Parameters.AddWithValue("@Empresa", Trim(Empresa))
            Cmd.Parameters.AddWithValue("@Prefijo", Trim(Cuenta) & "%")
            Cmd.Parameters.AddWithValue("@CuentaFinal", If(Trim(CuentaFinal) = "", "99999999999999999999", Trim(CuentaFinal)))
            Cmd.Parameters.AddWithValue("@FechaIni", CDate(FechaIni).Date)
            Cmd.Parameters.AddWithValue("@FechaSig", CDate(FechaFin).Date.AddDays(1))
            Cmd.Parameters.AddWithValue("@Sucursal", Trim(Sucursal))
            Return CDec(Cmd.ExecuteScalar())
        End Using
    End Function

    'Name of an article of the warehouse catalog; "" when it does not exist.
    Public Function TraeArticuloDescripcion(ByVal Articulo As String) As String
        If Trim(Articulo) = "" Then Return ""
        Dim Tabla As DataTable = TraeTabla("Select nombre From alm.Articulos Where articulo = @Articulo", "@Articulo", Trim(Articulo))
        If Tabla.Rows.Count = 0 Then Return ""
        Return Trim(Tabla.Rows(0)("nombre") & "")
    End Function

    'Rebuilds CtbSaldos of a company and year (months MesIni..MesFin) from the posted entries.
    'True when the procedure reports no error; otherwise its message is shown.
    Public Function SP_Reproceso_ra_SALDOSCTB(ByVal Empresa As String, ByVal Ejercicio As String, ByVal MesIni As Integer, ByVal MesFin As Integer) As Boolean
        Try
            Dim Cmd As New SqlCommand("SP_Reproceso_ra_SALDOSCTB", Glb_cnnServer)
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.CommandTimeout = 1200
            Cmd.Parameters.Add("@EMPRESA", SqlDbType.NVarChar, 25).Value = Trim(Empresa)
            Cmd.Parameters.Add("@EJERCICIO", SqlDbType.NVarChar, 4).Value = Trim(Ejercicio)
            Cmd.Parameters.Add("@MES_INICIO", SqlDbType.Int).Value = MesIni
            Cmd.Parameters.Add("@MES_FIN", SqlDbType.Int).Value = MesFin
            Cmd.Parameters.Add("@Id_Usuario", SqlDbType.NVarChar, 20).Value = Trim(Glb_Usuario)
            Dim iError As SqlParameter = Cmd.Parameters.Add("@iError", SqlDbType.Decimal)
            iError.Direction = ParameterDirection.Output
            Dim Mensaje As SqlParameter = Cmd.Parameters.Add("@msg", SqlDbType.NVarChar, 4000)
            Mensaje.Direction = ParameterDirection.Output
            Cmd.ExecuteNonQuery()
            If Not IsDBNull(iError.Value) AndAlso iError.Value IsNot Nothing AndAlso CDec(iError.Value) <> 0 Then
                MsgBox(Convert.ToString(Mensaje.Value), MsgBoxStyle.Exclamation, "Regenera Saldos Contables")
                Return False
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Regenera Saldos Contables")
            Return False
        End Try
    End Function

End Module

'Kind of entry in the SAT entries XML (Polizas 1.1, attribute Tipo).
Public Enum PolizasTipoPoliza
    Ingresos = 1
    Egresos = 2
    Diario = 3
End Enum
