'Globals that the shared helpers and the catalog screens set or read.
Partial Public Module NetVariables

    'Full path of the Crystal report an invoice screen is about to print; empty means "build it from
    'GlbRutaAccesoReportes and NombreReporteCrystal".
    Public RUTA_REPORTE_AIMPRIMIR As String = ""

    'False once a row of the SAT catalog import, or of the SAT code assignment, fails: the screen
    'then rolls back the whole batch.
    Public InsertaCatalogoSATTodos As Boolean = True
    Public ActualizaCodigoSATTodos As Boolean = True

    'Screen modes; the values match the Accion* integers (1 new, 2 modify, 3 view, 4 delete).
    Public Enum eAccion
        Ninguna = 0
        Alta = 1
        Modificar = 2
        Consultar = 3
        Eliminar = 4
        Autorizar = 5
        Desautorizar = 6
        Ejecutar = 7
    End Enum

End Module
