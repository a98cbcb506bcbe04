'Behaviour that the screens share: the buttons that every screen shows and the profile's rights.
Public Module VOficina

    'Shows a screen's button, enabled.
    Public Sub btnMostrar(ByVal Boton As Button)
        Boton.Visible = True
        Boton.Enabled = True
    End Sub

    'For an INCLUYENTE profile, leaves enabled only the actions its access row for the screen allows
    '(a dialog that has no row of its own keeps its buttons).
    Public Sub EvaluarAcciones(ByVal Forma As String, ByVal Nuevo As Button, ByVal Modificar As Button, ByVal Consultar As Button, ByVal Eliminar As Button)
        Dim Filas() As DataRow = Glb_dtAccesos_Perfil.Select("forma = '" & Replace(Forma, "'", "''") & "'")
        If Filas.Length = 0 Then Exit Sub
        Dim Permisos() As Boolean = {Filas(0)("alta") = 1, Filas(0)("modificar") = 1, Filas(0)("consultar") = 1, Filas(0)("eliminar") = 1}
        Dim Botones() As Button = {Nuevo, Modificar, Consultar, Eliminar}
        For i As Integer = 0 To 3
            If Botones(i) IsNot Nothing Then Botones(i).Enabled = Permisos(i)
        Next
    End Sub

End Module
