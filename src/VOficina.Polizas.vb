'The lines of one entry with its header and account names, as the entry viewers and the entry
'report read them (their callers run it as it is, so the key goes in quoted).
Partial Module VOficina

    Public Function EstableceSqlPoliza(ByVal Poliza As String) As String
        Return SqlLineasPoliza("Polizas", Poliza)
    End Function

    Public Function EstableceSqlPolizaCaptura(ByVal Poliza As String) As String
        Return SqlLineasPoliza("PolizasCaptura", Poliza)
    End Function

    Private Function SqlLineasPoliza(ByVal Tabla As String, ByVal Poliza As String) As String
        Return " Select PD.id_empresa, PD.id_sucursal, P.fecha, PD.poliza, P.serie, P.numero, P.usuario, PD.renglon, PD.id_cuentactb," &
               " Coalesce(C.nombre, PD.nomcuenta) As NomCuentactb, PD.debe, PD.haber, PD.concepto, PD.referencia, PD.autonumsuc," &
               " Coalesce(PD.sublibro, '') As Sublibro, Coalesce(PD.nomsublibro, '') As NomSublibro" &
               " From " & Tabla & " P Inner Join " & Tabla & "Det PD On PD.id_empresa = P.id_empresa And PD.poliza = P.poliza" &
               " Left Join CuentasCtb C On C.id_empresa = PD.id_empresa And C.id_cuentactb = PD.id_cuentactb" &
               " Where P.poliza = '" & Replace(Trim(Poliza), "'", "''") & "' Order By PD.renglon"
    End Function

End Module
