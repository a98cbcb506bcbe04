'Globals and shared flags of the program: who is logged in, the company and branch in use, the
'profile's menu rows, and the values that one screen leaves for the next (the selection dialogs,
'the screen modes, the report names).
Public Module NetVariables

    '##### Usuario y perfil #####
    Public Glb_Usuario As String = ""
    Public Glb_Id_Usuario As String = ""
    Public Glb_GrupoUsuario As String = ""
    Public Glb_TipoPerfil As String = ""
    Public Glb_dtAccesos_Perfil As New DataTable
    Public Glb_iCambiar_pass As Integer = 0
    Public Glb_user_pass As String = ""
    Public Glb_Id_Empleado As String = ""
    Public Glb_Nombre_Empleado As String = ""

    '##### Empresa y sucursal #####
    Public Glb_Id_Empresa As String = ""
    Public GLb_NombreEmpresa As String = ""
    Public Glb_Rfc_Empresa As String = ""
    Public Glb_CveTipoEmpresa As String = ""
    Public Glb_Id_Sucursal As String = ""
    Public Glb_TipoSucursales_Contabilidad As String = "CONTABILIDAD"
    Public Glb_dtEmpresas As New DataTable
    Public Glb_dtSucursales As New DataTable

    '##### Rutas, direcciones y apariencia #####
    Public Glb_rutaImgLogo As String = "logos"
    Public Glb_sURL_TI_INC As String = ""
    Public Glb_sURL_Rpts As String = ""
    Public GlbRutaAccesoReportes As String = "reportes"
    Public GlbRUTA_ARCHIVOS_SAT As String = "sat"
    Public GlbRUTA_BALANZA_SAT As String = "sat"
    Public Glb_Modulo As String = "elraVia"
    Public Glb_TipoLetraGrid As String = "Arial"
    Public Glb_TamLetraGrid As Single = 8.25
    Public NombreReporteCrystal As String = ""
    Public GlbSistema_XmlADescargar As Integer = 0

    '##### Valores que deja un dialogo para la pantalla que lo abrio #####
    Public BtnCancelar As Boolean = False
    Public NumCuentaContable As String = ""
    Public NumCuentaContableSAT As String = ""
    Public Glb_Proveedor As String = ""
    Public Glb_RfcProveedor As String = ""
    Public Glb_NombreCliente As String = ""
    Public Supervisor As String = "NO"
    Public DesactualizoPoliza As Boolean = False
    Public NomCuenta As String = ""
    Public Afe As String = ""
    Public Baja As String = ""
    Public Fila As Integer = 0
    Public NumMovimiento As String = ""
    Public EstatusMov As String = ""

    '##### Modo de cada pantalla (1 Alta, 2 Modifica, 3 Consulta, 4 Elimina) #####
    Public AccionCuentasContables As Integer = 0
    Public AccionCentrosCostoConta As Integer = 0
    Public AccionAfeContables As Integer = 0
    Public AccionSeriesContables As Integer = 0
    Public AccionSucursales As Integer = 0
    Public AccionDevoluciones As Integer = 0
    Public AccionClientes As Integer = 0
    Public AccionUsuarios As Integer = 0

End Module
