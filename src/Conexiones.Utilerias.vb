'The utilities' look-ups and procedures: the period closing by module (FrmCierreProcesos) and the
'level of an account (frmCtbReorganizarNiveles).
Partial Module Conexiones

    'Registers a year of closing control for a company, branch and module, all twelve months open.
    Public Function CONTA_SP_INSERTAR_CIERREPROCESOS(ByVal Empresa As String, ByVal Sucursal As String, ByVal Ejercicio As Integer, ByVal Modulo As String) As Boolean
        Return EjecutaCierreProcesos("CONTA_SP_INSERTAR_CIERREPROCESOS", "@Id_Empresa", Empresa, "@Id_Sucursal", Sucursal, "@Ejercicio", Ejercicio, "@Sistema", Modulo, "@Id_Usuario", Glb_Usuario)
    End Function

    'Takes the year of closing control out of service (it no longer shows nor blocks anything).
    Public Function CONTA_SP_ELIMINAR_CIERREPROCESOS(ByVal Empresa As String, ByVal Sucursal As String, ByVal Ejercicio As Integer, ByVal Modulo As String) As Boolean
        Return EjecutaCierreProcesos("CONTA_SP_ELIMINAR_CIERREPROCESOS", "@Id_Empresa", Empresa, "@Id_Sucursal", Sucursal, "@Ejercicio", Ejercicio, "@Sistema", Modulo, "@Id_Usuario", Glb_Usuario)
    End Function

    'Sets one month (named as the grid's column header, e.g. "Marzo") to CERRADO or ABIERTO.
    Public Function CONTA_SP_MODIFICA_CIERREPROCESOS(ByVal Empresa As String, ByVal Sucursal As String, ByVal Ejercicio As Integer, ByVal Modulo As String, ByVal Mes As String, ByVal Estatus As String) As Boolean
        Return EjecutaCierreProcesos("CONTA_SP_MODIFICA_CIERREPROCESOS", "@Id_Empresa", Empresa, "@Id_Sucursal", Sucursal, "@Ejercicio", Ejercicio, "@Sistema", Modulo, "@Mes", Mes, "@Estatus", Estatus, "@Id_Usuario", Glb_Usuario)
    End Function

    'Runs a closing procedure; False after showing the database's message.
    Private Function EjecutaCierreProcesos(ByVal Procedimiento As String, ByVal ParamArray Parametros() As Object) As Boolean
        Try
            LlamaSP(Procedimiento, Nothing, Parametros)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error ( " & Procedimiento & " )")
            Return False
        End Try
    End Function

    'Level of an account from its code: one per segment, so "1106.01.003" is level 3, one below
    'its parent "1106.01".
    Public Function CuentaNiveles(ByVal Cuenta As String, ByVal Separador As String) As Integer
        Return Trim(Cuenta).Split(New String() {Separador}, StringSplitOptions.RemoveEmptyEntries).Length
    End Function

End Module
