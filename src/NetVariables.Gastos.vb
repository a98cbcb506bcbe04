'Globals of the expense screens.
Partial Module NetVariables

    'Full name of the user logged in (frmCargarProrrateosGts shows it).
    Public Glb_NombreUsuario As String = ""

End Module
